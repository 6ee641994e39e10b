Imports System.Threading
Imports Microsoft.DirectX.DirectPlay

''' <summary>
''' The DirectPlay peer of a network game, for frmJoin: finds sessions and joins one. DirectPlay
''' raises its events on its own threads; this class raises its events on the UI thread that
''' created it, since every handler touches controls.
''' </summary>
Public Class ClsNetworkGame

    ' The same on every copy of the game, so that the copies find each other's sessions.
    Protected Shared ReadOnly AppGuid As New Guid("6C1D5E3A-2F4B-4E7A-9B8C-51A0D2E4F736")

    Protected WithEvents mPeer As Peer
    Protected DeviceAddress As Address
    Private mContext As SynchronizationContext
    Private mSessionName As String = ""
    Private mPlayerName As String = ""
    ' False once EnumHostsCancel ran, so an answer already on its way is dropped.
    Private mFinding As Boolean

    Public Event EnumHost(ByVal AppDesc As ApplicationDescription, ByVal Host As Address, ByVal device As Address)
    Public Event ConnectionResult(ByVal Connected As Boolean, ByVal ErrCode As ResultCode)

    Public Sub New()
        mContext = New WindowsFormsSynchronizationContext
        mPeer = New Peer
    End Sub

    Public Property SessionName() As String
        Get
            Return mSessionName
        End Get
        Set(ByVal value As String)
            mSessionName = value
        End Set
    End Property

    ''' <summary>
    ''' The local player's name as the other players received it.
    ''' </summary>
    Public ReadOnly Property PlayerName() As String
        Get
            Return mPlayerName
        End Get
    End Property

    ''' <summary>
    ''' Looks once for sessions of this game on this machine; each answer raises EnumHost.
    ''' </summary>
    Public Sub EnumHosts()
        Dim Desc As New ApplicationDescription
        Desc.GuidApplication = AppGuid
        mFinding = True
        mPeer.FindHosts(Desc, Nothing, DeviceAddress, Nothing, 1, 0, 1000, 0)
    End Sub

    Public Sub EnumHostsCancel()
        mFinding = False
        mPeer.CancelAsyncOperation(CancelFlags.FindHosts)
    End Sub

    ''' <summary>
    ''' Sets the local player's name before hosting or joining.
    ''' </summary>
    Public Sub SetUserInfo(ByVal Name As String)
        Dim Info As New PlayerInformation
        Info.Name = Name
        mPeer.SetPeerInformation(Info, SyncFlags.PeerInformation)
        mPlayerName = Name
    End Sub

    ''' <summary>
    ''' Joins a session EnumHost reported; ConnectionResult tells how it went.
    ''' </summary>
    Public Sub Connect(ByVal AppDesc As ApplicationDescription, ByVal Host As Address, ByVal device As Address)
        mPeer.Connect(AppDesc, Host, device, Nothing, 0)
    End Sub

    ''' <summary>
    ''' Runs Callback with State on the UI thread that created this object.
    ''' </summary>
    Protected Sub PostToUI(ByVal Callback As SendOrPostCallback, ByVal State As Object)
        mContext.Post(Callback, State)
    End Sub

    Private Sub mPeer_FindHostResponse(ByVal sender As Object, ByVal e As FindHostResponseEventArgs) Handles mPeer.FindHostResponse
        PostToUI(AddressOf OnEnumHost, e.Message)
    End Sub

    Private Sub OnEnumHost(ByVal State As Object)
        Dim Response As FindHostResponseMessage = CType(State, FindHostResponseMessage)
        If Not mFinding Then Exit Sub
        RaiseEvent EnumHost(Response.ApplicationDescription, Response.AddressSender, Response.AddressDevice)
    End Sub

    Private Sub mPeer_ConnectComplete(ByVal sender As Object, ByVal e As ConnectCompleteEventArgs) Handles mPeer.ConnectComplete
        PostToUI(AddressOf OnConnectComplete, e.Message.ResultCode)
    End Sub

    Private Sub OnConnectComplete(ByVal State As Object)
        Dim ErrCode As ResultCode = CType(State, ResultCode)
        RaiseEvent ConnectionResult(ErrCode = ResultCode.Success, ErrCode)
    End Sub

End Class
