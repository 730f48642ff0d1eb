' Holds the client-side state for a connection to the WinCC OPC DA server through the Siemens OPC
' DA automation interface. This state covers the server, group and item references, item slots per
' scale, tank, press and container, and plain integer, long and boolean mirrors of plant values.
' The constructor only stores the Project it receives, and IsConnected only reads or writes a flag
' without touching the server. ReadTest reads two return-message items from the server cache and
' shows both values in a message box. Every item field stays Nothing until some code assigns it,
' so items must be assigned before any read.
Imports System
Imports OPCSiemensDAAutomation
Imports Winscale_Utils
Imports Winscale_Items


Partial Public Class OPC_connect
    ''' <summary>
    ''' The value 1 matches the OPC DA automation data-source code for reading from the server
    ''' cache, where 2 would read from the device. ReadTest passes the literal 1 rather than this
    ''' constant, so changing the constant does not change ReadTest.
    ''' </summary>
    Private Const OPCCache As Int32 = 1    'DA-Cache
    ''' <summary>
    ''' Starts True, so any code that checks this flag treats the object as still initialising until
    ''' something sets it False.
    ''' </summary>
    Private m_isInInitProcess As Boolean = True   ' Während an INI gearbeitet wurde, soll nicht pollen!
    ''' <summary>
    ''' Created together with every OPC_connect instance, so it exists before any connection is
    ''' made.
    ''' </summary>
    Dim OPCBef_Behaelter As New itemOPCBef_Behaelter
    ''' <summary>
    ''' A separate field from MyOPCGroup; the two refer to the same group only if both are assigned
    ''' the same reference.
    ''' </summary>
    Private m_opcGroup As OPCGroup
    ''' <summary>
    ''' Backing field for IsConnected; it starts False and changes only by assignment, never by the
    ''' state of the server.
    ''' </summary>
    Dim m_ISconnected As Boolean = False
    ''' <summary>
    ''' With arrays declared with upper bound 1, a VB.NET array has indices 0 and 1, so a count of 1
    ''' leaves index 1 as the single slot that the one-based OPC automation array calls read.
    ''' </summary>
    Const MAX_COUNT As Int32 = 1               '   Maximale Anzahl der Items
    ''' <summary>
    ''' ProgID string that identifies the WinCC OPC DA server.
    ''' </summary>
    Const ServerName As String = "OPCServer.WinCC" '   Name OPC Server
    ''' <summary>
    ''' Declared WithEvents so that a method in this partial class can receive the server's events
    ''' through a Handles clause.
    ''' </summary>
    Dim WithEvents MyOPCServer As OPCServer
    '   Definition des Events

    Dim WithEvents MyOPCGroup As OPCGroup
    ''' <summary>
    ''' Remains Nothing until it is assigned from a connected server.
    ''' </summary>
    Private MyOPCGroupColl As OPCGroups
    '   Collection aller Gruppen

    Private MyOPCItemColl As OPCItems
    '   Collection aller Items

    Private MyOPCItems As OPCItems
    '   Aktivierte Items

    Private MyOPCItem As OPCItem
    '   Einzelne Items

    Dim ClientHandles(1) As Long
    ''' <summary>
    ''' Declared without bounds, so the array stays Nothing until an OPC call fills it as an output
    ''' array, as AddItems does with one server handle per item.
    ''' </summary>
    Dim ServerHandles() As Long
    ''' <summary>
    ''' The double parentheses change nothing: the bound is still 1, which gives two elements, 0 and
    ''' 1.
    ''' </summary>
    Dim Values((1)) As Object
    Dim Errors() As Long
    ''' <summary>
    ''' The element type is System.Array, so each of the two slots holds an array and not a single
    ''' string.
    ''' </summary>
    Dim ItemIDs((1)) As System.Array
    Dim GroupName As String
    Dim NodeName As String
    ''' <summary>
    ''' The scale-level items are Public so that other classes can read or write them directly.
    ''' </summary>
    Public OPCGewicht_Waage1 As OPCSiemensDAAutomation.OPCItem
    Public OPCGewicht_Waage2 As OPCSiemensDAAutomation.OPCItem
    Public OPCOechsle_Waage1 As OPCSiemensDAAutomation.OPCItem
    Public OPCOechsle_Waage2 As OPCSiemensDAAutomation.OPCItem
    Public OPCStatusWaage1 As OPCSiemensDAAutomation.OPCItem
    Public OPCStatusWaage2 As OPCSiemensDAAutomation.OPCItem
    ''' <summary>
    ''' Only container command items 1 and 2 are Public; items 3 to 30 can be reached only from
    ''' inside the class.
    ''' </summary>
    Public OPCBef_Behaelter1 As OPCSiemensDAAutomation.OPCItem
    Public OPCBef_Behaelter2 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter3 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter4 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter5 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter6 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter7 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter8 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter9 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter10 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter11 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter12 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter13 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter14 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter15 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter16 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter17 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter18 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter19 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter20 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter21 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter22 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter23 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter24 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter25 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter26 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter27 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter28 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter29 As OPCSiemensDAAutomation.OPCItem
    Private OPCBef_Behaelter30 As OPCSiemensDAAutomation.OPCItem
    ''' <summary>
    ''' There are thirty return-message item slots, while the RM_Behaelter_ integer fields below run
    ''' to forty.
    ''' </summary>
    Private OPCRM_Behaelter1 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter2 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter3 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter4 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter5 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter6 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter7 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter8 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter9 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter10 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter11 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter12 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter13 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter14 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter15 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter16 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter17 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter18 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter19 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter20 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter21 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter22 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter23 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter24 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter25 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter26 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter27 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter28 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter29 As OPCSiemensDAAutomation.OPCItem
    Private OPCRM_Behaelter30 As OPCSiemensDAAutomation.OPCItem
    ''' <summary>
    ''' Thirty weight item slots, one for each container, in the same numbering as the command and
    ''' return-message items.
    ''' </summary>
    Private OPCGewicht_Behaelter1 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter2 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter3 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter4 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter5 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter6 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter7 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter8 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter9 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter10 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter11 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter12 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter13 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter14 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter15 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter16 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter17 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter18 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter19 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter20 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter21 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter22 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter23 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter24 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter25 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter26 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter27 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter28 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter29 As OPCSiemensDAAutomation.OPCItem
    Private OPCGewicht_Behaelter30 As OPCSiemensDAAutomation.OPCItem
    ''' <summary>
    ''' One PLC status item for each scale, kept apart from OPCStatusWaage1 and OPCStatusWaage2
    ''' above.
    ''' </summary>
    Public OPCSPS_Status_Waage1 As OPCSiemensDAAutomation.OPCItem
    Public OPCSPS_Status_Waage2 As OPCSiemensDAAutomation.OPCItem
    Public OPCZielTank1 As OPCSiemensDAAutomation.OPCItem
    Public OPCZielTank2 As OPCSiemensDAAutomation.OPCItem
    Public OPCStatus_Anlage_Waage1 As OPCSiemensDAAutomation.OPCItem
    Public OPCStatus_Anlage_Waage2 As OPCSiemensDAAutomation.OPCItem
    ''' <summary>
    ''' Status and target items for PTR A and PTR B; the matching plain values are G_Ziel_PTRA and
    ''' G_Ziel_PTRB below.
    ''' </summary>
    Public OPCStatusPTRA As OPCSiemensDAAutomation.OPCItem
    Public OPCStatusPTRB As OPCSiemensDAAutomation.OPCItem
    Public OPCZielPTRA As OPCSiemensDAAutomation.OPCItem
    Public OPCZielPTRB As OPCSiemensDAAutomation.OPCItem

    'Presse A1:
    Public OPCdzStiftWelle_A1 As OPCSiemensDAAutomation.OPCItem
    ''' <summary>
    ''' Press A2 repeats these five item names with the _A2 suffix, so a change to one press's item
    ''' set usually has to be mirrored for the other.
    ''' </summary>
    Public OPCdzAnnahmeWanne_A1 As OPCSiemensDAAutomation.OPCItem
    Public OPCDosingTime_A1 As OPCSiemensDAAutomation.OPCItem
    Public OPCExtract_LiquidQty_A1 As OPCSiemensDAAutomation.OPCItem
    Public OPCParameterwort_A1 As OPCSiemensDAAutomation.OPCItem

    'Presse A2:
    Public OPCdzStiftWelle_A2 As OPCSiemensDAAutomation.OPCItem
    Public OPCdzAnnahmeWanne_A2 As OPCSiemensDAAutomation.OPCItem
    Public OPCDosingTime_A2 As OPCSiemensDAAutomation.OPCItem
    Public OPCExtract_LiquidQty_A2 As OPCSiemensDAAutomation.OPCItem
    Public OPCParameterwort_A2 As OPCSiemensDAAutomation.OPCItem


    ''' <summary>
    ''' Plain Long values held apart from the OPCZiel items; none of the code here copies between
    ''' them, so they change only when assigned.
    ''' </summary>
    Public G_Ziel_Tank1 As Long
    Public G_Ziel_Tank2 As Long
    Public G_Ziel_PTRA As Long
    Public G_Ziel_PTRB As Long
    ''' <summary>
    ''' A String, unlike the numeric targets, so any tank number stored here has to be converted
    ''' before numeric use.
    ''' </summary>
    Public G_OPC_TankNr As String
    Public Akt_Oechsle As Integer
    ''' <summary>
    ''' These option flags default to False until they are assigned.
    ''' </summary>
    Public G_Mit_Luftausblasung As Boolean
    Public G_Mit_Schwefel As Boolean
    Public G_Mit_Enzym As Boolean
    Public G_Mit_Entrappen As Boolean
    Public G_Weg_Loeschen_PTRA As Boolean
    Public G_Weg_Loeschen_PTRB As Boolean
    ''' <summary>
    ''' These markers default to 0 until they are assigned.
    ''' </summary>
    Public G_Merker_Neues_ZielPTRA As Integer
    Public G_Merker_Neues_ZielPTRB As Integer
    ''' <summary>
    ''' Integer mirrors for containers 1 to 40, followed by the presses numbered 101 to 105.
    ''' </summary>
    Private RM_Behaelter_1 As Integer
    Private RM_Behaelter_2 As Integer
    Private RM_Behaelter_3 As Integer
    Private RM_Behaelter_4 As Integer
    Private RM_Behaelter_5 As Integer
    Private RM_Behaelter_6 As Integer
    Private RM_Behaelter_7 As Integer
    Private RM_Behaelter_8 As Integer
    Private RM_Behaelter_9 As Integer
    Private RM_Behaelter_10 As Integer
    Private RM_Behaelter_11 As Integer
    Private RM_Behaelter_12 As Integer
    Private RM_Behaelter_13 As Integer
    Private RM_Behaelter_14 As Integer
    Private RM_Behaelter_15 As Integer
    Private RM_Behaelter_16 As Integer
    Private RM_Behaelter_17 As Integer
    Private RM_Behaelter_18 As Integer
    Private RM_Behaelter_19 As Integer
    Private RM_Behaelter_20 As Integer
    Private RM_Behaelter_21 As Integer
    Private RM_Behaelter_22 As Integer
    Private RM_Behaelter_23 As Integer
    Private RM_Behaelter_24 As Integer
    Private RM_Behaelter_25 As Integer
    Private RM_Behaelter_26 As Integer
    Private RM_Behaelter_27 As Integer
    Private RM_Behaelter_28 As Integer
    Private RM_Behaelter_29 As Integer
    Private RM_Behaelter_30 As Integer
    Private RM_Behaelter_31 As Integer
    Private RM_Behaelter_32 As Integer
    Private RM_Behaelter_33 As Integer
    Private RM_Behaelter_34 As Integer
    Private RM_Behaelter_35 As Integer
    Private RM_Behaelter_36 As Integer
    Private RM_Behaelter_37 As Integer
    Private RM_Behaelter_38 As Integer
    Private RM_Behaelter_39 As Integer
    Private RM_Behaelter_40 As Integer
    ''' <summary>
    ''' The press fields are numbered 101 to 105, not 1 to 5.
    ''' </summary>
    Private RM_Presse_101 As Integer
    Private RM_Presse_102 As Integer
    Private RM_Presse_103 As Integer
    Private RM_Presse_104 As Integer
    Private RM_Presse_105 As Integer
    ''' <summary>
    ''' The only Public field among the Bef_Behaelter_ integers; 2 to 40 are Private.
    ''' </summary>
    Public Bef_Behaelter_1 As Integer
    Private Bef_Behaelter_2 As Integer
    Private Bef_Behaelter_3 As Integer
    Private Bef_Behaelter_4 As Integer
    Private Bef_Behaelter_5 As Integer
    Private Bef_Behaelter_6 As Integer
    Private Bef_Behaelter_7 As Integer
    Private Bef_Behaelter_8 As Integer
    Private Bef_Behaelter_9 As Integer
    Private Bef_Behaelter_10 As Integer
    Private Bef_Behaelter_11 As Integer
    Private Bef_Behaelter_12 As Integer
    Private Bef_Behaelter_13 As Integer
    Private Bef_Behaelter_14 As Integer
    Private Bef_Behaelter_15 As Integer
    Private Bef_Behaelter_16 As Integer
    Private Bef_Behaelter_17 As Integer
    Private Bef_Behaelter_18 As Integer
    Private Bef_Behaelter_19 As Integer
    Private Bef_Behaelter_20 As Integer
    Private Bef_Behaelter_21 As Integer
    Private Bef_Behaelter_22 As Integer
    Private Bef_Behaelter_23 As Integer
    Private Bef_Behaelter_24 As Integer
    Private Bef_Behaelter_25 As Integer
    Private Bef_Behaelter_26 As Integer
    Private Bef_Behaelter_27 As Integer
    Private Bef_Behaelter_28 As Integer
    Private Bef_Behaelter_29 As Integer
    Private Bef_Behaelter_30 As Integer
    Private Bef_Behaelter_31 As Integer
    Private Bef_Behaelter_32 As Integer
    Private Bef_Behaelter_33 As Integer
    Private Bef_Behaelter_34 As Integer
    Private Bef_Behaelter_35 As Integer
    Private Bef_Behaelter_36 As Integer
    Private Bef_Behaelter_37 As Integer
    Private Bef_Behaelter_38 As Integer
    Private Bef_Behaelter_39 As Integer
    Private Bef_Behaelter_40 As Integer
    ''' <summary>
    ''' Stays Nothing until the constructor runs.
    ''' </summary>
    Private m_Project As Project = Nothing
    ''' <summary>
    ''' Only stores the project reference: it does not connect, create items or check the argument
    ''' for Nothing.
    ''' </summary>
    Sub New(ByVal iproject As Project)
        m_Project = iproject
    End Sub
    ''' <summary>
    ''' Reports and sets the stored flag only; setting it True does not open a connection, and
    ''' setting it False does not close one.
    ''' </summary>
    Public Property IsConnected() As Boolean
        Get
            Return m_ISconnected
        End Get
        Set(ByVal value As Boolean)
            m_ISconnected = value
        End Set
    End Property

    ''' <summary>
    ''' Needs OPCRM_Behaelter1 and OPCRM_Behaelter2 to hold assigned items before it is called;
    ''' otherwise the first Read call is made on Nothing and fails.
    ''' </summary>
    Public Sub ReadTest()
        ' Passing 1 reads from the server cache, which updates the item's Value, Quality and
        ' TimeStamp without querying the device.
        OPCRM_Behaelter1.Read(1)
        OPCRM_Behaelter2.Read(1)
        ' MsgBox is modal, so the calling thread waits until the box is closed; the & operator
        ' converts each Value to text.
        MsgBox("TEST1 : " & OPCRM_Behaelter1.Value & vbNewLine & "TEST2 : " & OPCRM_Behaelter2.Value)
    End Sub
End Class
