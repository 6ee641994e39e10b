' Stands in for DirectX 9 managed DirectPlay (Microsoft.DirectX.DirectPlay.dll), which cannot be
' had here: the data types the program's peer wrapper (src/ClsNetworkGame.vb,
' src/clsNetworkGameFramework.vb) and its forms (frmJoin, FrmGame) use. Peer.vb holds the peer.

Namespace Microsoft.DirectX

    ''' <summary>
    ''' Thrown by a DirectPlay call that fails; ErrorCode holds the DirectPlay result code.
    ''' </summary>
    Public Class DirectXException
        Inherits System.Exception

        ''' <summary>
        ''' Holds the error, enum, description, address, packet and event-argument types that Peer
        ''' raises and takes, with result codes carried in a DirectXException.
        ''' </summary>
        Private mErrorCode As Integer

        Public Sub New(ByVal errorCode As Integer)
            MyBase.New("DirectPlay error " & errorCode)
            mErrorCode = errorCode
        End Sub

        Public ReadOnly Property ErrorCode() As Integer
            Get
                Return mErrorCode
            End Get
        End Property
    End Class

End Namespace

Namespace Microsoft.DirectX.DirectPlay

    Public Enum ResultCode
        Success = 0
        ConnectionLost = -2146074272
        SessionFull = -2146073072
        NoConnection = -2146073472
        HostRejectedConnection = -2146074016
        DoesNotExist = -2146074240
    End Enum

    <System.Flags()> Public Enum SendFlags
        Guaranteed = 8
        NoLoopback = 32
    End Enum

    Public Enum CancelFlags
        FindHosts = 2
    End Enum

    Public Enum ConnectFlags
        OkToQueryForAddressing = 1
    End Enum

    Public Enum FindHostsFlags
        OkToQueryForAddressing = 1
    End Enum

    Public Enum SyncFlags
        PeerInformation = &H80000000
    End Enum

    ''' <summary>
    ''' A session as found or hosted. GuidInstance tells one hosted session from another.
    ''' </summary>
    Public Structure ApplicationDescription
        Public GuidApplication As System.Guid
        Public GuidInstance As System.Guid
        Public SessionName As String
        Public MaxPlayers As Integer
        Public CurrentPlayers As Integer
    End Structure

    Public Structure PlayerInformation
        Public Name As String
        Friend IsLocal As Boolean

        Public ReadOnly Property Local() As Boolean
            Get
                Return IsLocal
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' A TCP/IP address: a host name (this machine when none is given) and a port (any of the
    ''' session ports when 0).
    ''' </summary>
    Public Class Address
        Public Shared ReadOnly ServiceProviderTcpIp As New System.Guid("EBFE7BA0-628D-11D2-AE0F-006097B01411")

        Private mServiceProvider As System.Guid
        Friend HostName As String = ""
        Friend Port As Integer = 0

        Public Sub New()
        End Sub

        Public Sub New(ByVal hostName As String, ByVal port As Integer)
            mServiceProvider = ServiceProviderTcpIp
            Me.HostName = hostName
            Me.Port = port
        End Sub

        Public Property ServiceProvider() As System.Guid
            Get
                Return mServiceProvider
            End Get
            Set(ByVal value As System.Guid)
                mServiceProvider = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The bytes of one message: written in order, then read back in the same order.
    ''' </summary>
    Public Class NetworkPacket
        Inherits System.IO.MemoryStream

        Public Sub New()
        End Sub

        Friend Sub New(ByVal data() As Byte)
            MyBase.New(data)
        End Sub

        Public Overloads Sub Write(ByVal value As Integer)
            MyBase.Write(System.BitConverter.GetBytes(value), 0, 4)
        End Sub

        Public Overloads Sub Write(ByVal value As String)
            Dim Bytes() As Byte = System.Text.Encoding.Unicode.GetBytes(value & "")
            Write(Bytes.Length)
            MyBase.Write(Bytes, 0, Bytes.Length)
        End Sub

        Public Overloads Function Read(ByVal type As System.Type) As Object
            ' Only Integer can be read here, unlike DirectPlay's NetworkPacket, which reads any
            ' value type it is given. Any other type throws ArgumentException.
            If type IsNot GetType(Integer) Then Throw New System.ArgumentException("Only Integer can be read", "type")
            Return System.BitConverter.ToInt32(ReadBytes(4), 0)
        End Function

        Public Function ReadString() As String
            Dim Length As Integer = CInt(Read(GetType(Integer)))
            Return System.Text.Encoding.Unicode.GetString(ReadBytes(Length))
        End Function

        Private Function ReadBytes(ByVal count As Integer) As Byte()
            Dim Bytes(count - 1) As Byte
            If MyBase.Read(Bytes, 0, count) <> count Then Throw New System.IO.EndOfStreamException()
            Return Bytes
        End Function
    End Class

    Public Structure TerminateSessionMessage
        Private mResultCode As ResultCode

        Friend Sub New(ByVal code As ResultCode)
            mResultCode = code
        End Sub

        Public ReadOnly Property ResultCode() As ResultCode
            Get
                Return mResultCode
            End Get
        End Property
    End Structure

    Public Structure PlayerCreatedMessage
        Public PlayerID As Integer
    End Structure

    Public Structure PlayerDestroyedMessage
        Public PlayerID As Integer
    End Structure

    Public Structure ReceiveMessage
        Public SenderID As Integer
        Public ReceiveData As NetworkPacket
    End Structure

    Public Structure ConnectCompleteMessage
        Public ResultCode As ResultCode
    End Structure

    Public Structure FindHostResponseMessage
        Public ApplicationDescription As ApplicationDescription
        Public AddressSender As Address
        Public AddressDevice As Address
    End Structure

    Public Class PlayerCreatedEventArgs
        Inherits System.EventArgs
        Public Message As PlayerCreatedMessage
    End Class

    Public Class PlayerDestroyedEventArgs
        Inherits System.EventArgs
        Public Message As PlayerDestroyedMessage
    End Class

    Public Class ReceiveEventArgs
        Inherits System.EventArgs
        Public Message As ReceiveMessage
    End Class

    Public Class SessionTerminatedEventArgs
        Inherits System.EventArgs
        Public Message As TerminateSessionMessage
    End Class

    Public Class ConnectCompleteEventArgs
        Inherits System.EventArgs
        Public Message As ConnectCompleteMessage
    End Class

    Public Class FindHostResponseEventArgs
        Inherits System.EventArgs
        Public Message As FindHostResponseMessage
    End Class

End Namespace
