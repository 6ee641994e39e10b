Imports System.Threading
Imports Microsoft.DirectX
Imports Microsoft.DirectX.DirectPlay

''' <summary>
''' The network game FrmGame plays: hosts a session or joins one through frmJoin, sends the coded
''' messages and raises, on the UI thread, who joins and leaves and what arrives. A message is
''' sent as the id the receivers see as its sender, its code and its text.
''' </summary>
Public Class clsNetworkGameFramework
    Inherits ClsNetworkGame

    ' DirectPlay's id for all the players of the session.
    Private Const AllPlayers As Integer = 0

    Private mPlayerID As Integer
    ' While frmJoin is open, what arrives is kept here as {callback, state} until it closes.
    Private mHeld As New List(Of Object())
    Private mJoining As Boolean

    Public Event NewPlayer(ByVal strName As String, ByVal intID As Integer)
    Public Event RemovePlayer(ByVal PlayerID As Integer)
    Public Event MessageArrived(ByVal pID As Integer, ByVal Code As Integer, ByVal Message As String)
    Public Event SessionTerminated(ByVal msg As TerminateSessionMessage)
    Public Event SendError(ByVal e As ResultCode)

    Public ReadOnly Property DPPeer() As Peer
        Get
            Return mPeer
        End Get
    End Property

    ''' <summary>
    ''' The local player's DirectPlay id.
    ''' </summary>
    Public ReadOnly Property PlayerID() As Integer
        Get
            Return mPlayerID
        End Get
    End Property

    ''' <summary>
    ''' The players in the session, this one included.
    ''' </summary>
    Public ReadOnly Property PlayerCount() As Integer
        Get
            Return mPeer.Players.Length
        End Get
    End Property

    ''' <summary>
    ''' Takes DirectPlay's TCP/IP service provider, without asking the user.
    ''' </summary>
    Public Function ChooseServiceProvider() As Boolean
        DeviceAddress = New Address
        DeviceAddress.ServiceProvider = Address.ServiceProviderTcpIp
        Return True
    End Function

    ''' <summary>
    ''' Hosts the session My.Settings.SessionName for at most My.Settings.NetworkPlayers players,
    ''' the host named My.Settings.NetworkUserName.
    ''' </summary>
    Public Function CreateSession() As Boolean
        Dim Desc As New ApplicationDescription
        Desc.GuidApplication = AppGuid
        Desc.SessionName = My.Settings.SessionName
        Desc.MaxPlayers = My.Settings.NetworkPlayers
        SetUserInfo(My.Settings.NetworkUserName)
        Try
            mPeer.Host(Desc, DeviceAddress)
        Catch ex As DirectXException
            Return False
        End Try
        SessionName = Desc.SessionName
        Return True
    End Function

    ''' <summary>
    ''' Shows frmJoin and returns True when it closed connected. What the host sends while it is
    ''' open is posted behind the caller, so it arrives once the game is ready to take it.
    ''' </summary>
    Public Function ChooseSessionToJoin() As Boolean
        Dim JoinForm As New frmJoin(Me)
        Dim Connected As Boolean

        SyncLock mHeld
            mJoining = True
        End SyncLock
        Connected = (JoinForm.ShowDialog() = DialogResult.OK)
        EnumHostsCancel()
        JoinForm.Dispose()

        SyncLock mHeld
            mJoining = False
            For Each Held As Object() In mHeld
                If Connected Then PostToUI(CType(Held(0), SendOrPostCallback), Held(1))
            Next
            mHeld.Clear()
        End SyncLock
        If Not Connected Then mPeer.Close()
        Return Connected
    End Function

    ''' <summary>
    ''' Leaves the session, or ends it for everyone when hosting. Raises no SessionTerminated here.
    ''' </summary>
    Public Sub CloseConnection()
        mPeer.Close()
    End Sub

    ''' <summary>
    ''' A chat line (code 0) to everyone.
    ''' </summary>
    Public Sub SendMessage(ByVal Message As String)
        SendMessage(AllPlayers, mPlayerID, 0, Message)
    End Sub

    Public Sub SendMessage(ByVal Code As Integer, ByVal Message As String)
        SendMessage(AllPlayers, mPlayerID, Code, Message)
    End Sub

    ''' <summary>
    ''' To everyone, who see FromID as its sender.
    ''' </summary>
    Public Sub SendMessage(ByVal FromID As Integer, ByVal Code As Integer, ByVal Message As String)
        SendMessage(AllPlayers, FromID, Code, Message)
    End Sub

    ''' <summary>
    ''' To the player Target (everyone but this player when 0), who sees FromID as its sender.
    ''' </summary>
    Public Sub SendMessage(ByVal Target As Integer, ByVal FromID As Integer, ByVal Code As Integer, ByVal Message As String)
        Dim Packet As New NetworkPacket
        Packet.Write(FromID)
        Packet.Write(Code)
        Packet.Write(Message)
        Try
            mPeer.SendTo(Target, Packet, 0, SendFlags.Guaranteed Or SendFlags.NoLoopback)
        Catch ex As DirectXException
            RaiseEvent SendError(CType(ex.ErrorCode, ResultCode))
        End Try
    End Sub

    ''' <summary>
    ''' Posts to the UI thread, or keeps it while frmJoin is open.
    ''' </summary>
    Private Sub Deliver(ByVal Callback As SendOrPostCallback, ByVal State As Object)
        SyncLock mHeld
            If mJoining Then
                mHeld.Add(New Object() {Callback, State})
            Else
                PostToUI(Callback, State)
            End If
        End SyncLock
    End Sub

    Private Sub mPeer_PlayerCreated(ByVal sender As Object, ByVal e As PlayerCreatedEventArgs) Handles mPeer.PlayerCreated
        Dim Info As PlayerInformation = mPeer.GetPeerInformation(e.Message.PlayerID)
        If Info.Local Then
            mPlayerID = e.Message.PlayerID
        Else
            Deliver(AddressOf OnNewPlayer, New Object() {Info.Name, e.Message.PlayerID})
        End If
    End Sub

    Private Sub mPeer_PlayerDestroyed(ByVal sender As Object, ByVal e As PlayerDestroyedEventArgs) Handles mPeer.PlayerDestroyed
        Deliver(AddressOf OnRemovePlayer, e.Message.PlayerID)
    End Sub

    Private Sub mPeer_Receive(ByVal sender As Object, ByVal e As ReceiveEventArgs) Handles mPeer.Receive
        Dim Packet As NetworkPacket = e.Message.ReceiveData
        Dim FromID As Integer = CInt(Packet.Read(GetType(Integer)))
        Dim Code As Integer = CInt(Packet.Read(GetType(Integer)))
        Deliver(AddressOf OnMessageArrived, New Object() {FromID, Code, Packet.ReadString()})
    End Sub

    Private Sub mPeer_SessionTerminated(ByVal sender As Object, ByVal e As SessionTerminatedEventArgs) Handles mPeer.SessionTerminated
        Deliver(AddressOf OnSessionTerminated, e.Message)
    End Sub

    Private Sub OnNewPlayer(ByVal State As Object)
        Dim Args() As Object = CType(State, Object())
        RaiseEvent NewPlayer(CStr(Args(0)), CInt(Args(1)))
    End Sub

    Private Sub OnRemovePlayer(ByVal State As Object)
        RaiseEvent RemovePlayer(CInt(State))
    End Sub

    Private Sub OnMessageArrived(ByVal State As Object)
        Dim Args() As Object = CType(State, Object())
        RaiseEvent MessageArrived(CInt(Args(0)), CInt(Args(1)), CStr(Args(2)))
    End Sub

    Private Sub OnSessionTerminated(ByVal State As Object)
        RaiseEvent SessionTerminated(CType(State, TerminateSessionMessage))
    End Sub

End Class
