' Stand-in for the plant PLC's OPC DA automation server (Siemens OPC DA Automation 2.0,
' "OPCServer.WinCC"), which cannot be had here. Only the members Winscale_Connect calls.
' No network: the server's items live in this process; a value written to an item ID is kept and
' given back by Read on every item with that ID (also from another OPCServer object, so a tester
' can play the PLC side). A Write raises DataChange on every active, subscribed group that holds
' an item with that ID, of any OPCServer object, as the server reports a change to each client.

Namespace OPCSiemensDAAutomation

    Public Class OPCServer
        Friend Shared ReadOnly Werte As New Dictionary(Of String, Object)
        Friend Shared ReadOnly Items As New List(Of OPCItem)
        Private m_groups As OPCGroups

        Public Sub Connect(ByVal ProgID As String, Optional ByVal Node As Object = Nothing)
            m_groups = New OPCGroups()
        End Sub

        Public ReadOnly Property OPCGroups() As OPCGroups
            Get
                Return m_groups
            End Get
        End Property

        Public Sub Disconnect()
            If m_groups IsNot Nothing Then m_groups.RemoveAll()
            m_groups = Nothing
        End Sub
    End Class

    Public Class OPCGroups
        Private m_list As New List(Of OPCGroup)
        Public DefaultGroupIsActive As Boolean

        Public Function Add(Optional ByVal Name As Object = Nothing) As OPCGroup
            Dim group As New OPCGroup(CStr(Name))
            group.IsActive = DefaultGroupIsActive
            m_list.Add(group)
            Return group
        End Function

        Public Sub RemoveAll()
            SyncLock OPCServer.Werte
                OPCServer.Items.RemoveAll(Function(i) m_list.Contains(i.m_group))
            End SyncLock
            For Each group As OPCGroup In m_list
                group.IsActive = False
                group.IsSubscribed = False
            Next
            m_list.Clear()
        End Sub
    End Class

    Public Delegate Sub DIOPCGroupEvent_DataChangeEventHandler(ByVal TransactionID As Integer, ByVal NumItems As Integer, ByRef ClientHandles As System.Array, ByRef ItemValues As System.Array, ByRef Qualities As System.Array, ByRef TimeStamps As System.Array)

    Public Class OPCGroup
        Public Name As String
        Public IsActive As Boolean
        Public IsSubscribed As Boolean
        Private m_items As OPCItems

        Public Event DataChange As DIOPCGroupEvent_DataChangeEventHandler

        Friend Sub New(ByVal iName As String)
            Name = iName
            m_items = New OPCItems(Me)
        End Sub

        Public ReadOnly Property OPCItems() As OPCItems
            Get
                Return m_items
            End Get
        End Property

        Friend Sub MeldeAenderung(ByVal item As OPCItem, ByVal wert As Object)
            If Not (IsActive And IsSubscribed) Then Exit Sub
            ' OPC automation arrays are 1-based.
            Dim kennungen As System.Array = System.Array.CreateInstance(GetType(Integer), New Integer() {1}, New Integer() {1})
            Dim values As System.Array = System.Array.CreateInstance(GetType(Object), New Integer() {1}, New Integer() {1})
            Dim qualities As System.Array = System.Array.CreateInstance(GetType(Integer), New Integer() {1}, New Integer() {1})
            Dim stamps As System.Array = System.Array.CreateInstance(GetType(Date), New Integer() {1}, New Integer() {1})
            kennungen.SetValue(item.ClientHandle, 1)
            values.SetValue(wert, 1)
            qualities.SetValue(192, 1) 'OPC_QUALITY_GOOD
            stamps.SetValue(Date.Now, 1)
            RaiseEvent DataChange(0, 1, kennungen, values, qualities, stamps)
        End Sub
    End Class

    Public Class OPCItems
        Private m_group As OPCGroup

        Friend Sub New(ByVal group As OPCGroup)
            m_group = group
        End Sub

        Public Function AddItem(ByVal ItemID As String, ByVal ClientHandle As Integer) As OPCItem
            Dim item As New OPCItem(m_group, ItemID, ClientHandle)
            SyncLock OPCServer.Werte
                If Not OPCServer.Werte.ContainsKey(ItemID) Then OPCServer.Werte(ItemID) = 0
                OPCServer.Items.Add(item)
            End SyncLock
            Return item
        End Function
    End Class

    Public Class OPCItem
        Friend m_group As OPCGroup
        Private m_value As Object
        Private m_ItemID As String
        Private m_ClientHandle As Integer

        Friend Sub New(ByVal group As OPCGroup, ByVal iItemID As String, ByVal iClientHandle As Integer)
            m_group = group
            m_ItemID = iItemID
            m_ClientHandle = iClientHandle
        End Sub

        Public ReadOnly Property ItemID() As String
            Get
                Return m_ItemID
            End Get
        End Property

        Public ReadOnly Property ClientHandle() As Integer
            Get
                Return m_ClientHandle
            End Get
        End Property

        ''' <summary>Value of the last Read.</summary>
        Public ReadOnly Property Value() As Object
            Get
                Return m_value
            End Get
        End Property

        Public Sub Write(ByVal Value As Object)
            Dim halter As List(Of OPCItem)
            SyncLock OPCServer.Werte
                OPCServer.Werte(m_ItemID) = Value
                halter = OPCServer.Items.FindAll(Function(i) i.m_ItemID = m_ItemID)
            End SyncLock
            For Each item As OPCItem In halter
                item.m_group.MeldeAenderung(item, Value)
            Next
        End Sub

        ''' <summary>Source 1 = cache, 2 = device; both give the server's value here.</summary>
        Public Sub Read(ByVal Source As Short)
            SyncLock OPCServer.Werte
                m_value = OPCServer.Werte(m_ItemID)
            End SyncLock
        End Sub
    End Class

End Namespace
