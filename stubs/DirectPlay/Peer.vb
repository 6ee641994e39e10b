' Stands in for DirectX 9 managed DirectPlay's Peer (Microsoft.DirectX.DirectPlay.dll), which
' cannot be had here. It does the work over TCP: the host listens on 127.0.0.1, on the first free
' port from 2302 to 2400, and every other peer keeps one connection to the host, which tells
' everyone who joins and leaves and passes messages on. FindHosts asks each of those ports on this
' machine, or the host and port an Address names.
' Events are raised on the stand-in's own threads, as DirectPlay raises them on its own.
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Namespace Microsoft.DirectX.DirectPlay

    ''' <summary>
    ''' Keeps one session's state (players, links, description, ids) under mLock, and does every
    ''' network step on background threads begun by Start. On the host, AcceptLinks hands each new
    ''' link to ServeLink, which either answers a search or admits the player through Admit and then
    ''' passes his messages on through PassOn. A joiner's Join sends the join request, takes the
    ''' player list, raises its events and then runs ReadFromHost on that link until it drops. Find
    ''' asks each port in turn through Ask. The mSession, mConnectRound and mFindRound counters go
    ''' up on Close and cancel, so a thread still holding an older count stops and raises nothing.
    ''' </summary>
    Public Class Peer
        Private Const FirstPort As Integer = 2302
        Private Const LastPort As Integer = 2400
        Private Const AllPlayers As Integer = 0

        ' What goes over a connection: a kind byte, then the fields noted.
        Private Const MsgFindHost As Byte = 1   ' application guid; answered by MsgFoundHost
        Private Const MsgFoundHost As Byte = 2  ' description
        Private Const MsgJoin As Byte = 3       ' application guid, instance guid, name
        Private Const MsgJoined As Byte = 4     ' your id, host id, description, count, (id, name) per player
        Private Const MsgRefused As Byte = 5    ' result code
        Private Const MsgCreated As Byte = 6    ' id, name
        Private Const MsgDestroyed As Byte = 7  ' id
        Private Const MsgData As Byte = 8       ' sender id, target id, length, bytes

        Public Event PlayerCreated(ByVal sender As Object, ByVal e As PlayerCreatedEventArgs)
        Public Event PlayerDestroyed(ByVal sender As Object, ByVal e As PlayerDestroyedEventArgs)
        Public Event Receive(ByVal sender As Object, ByVal e As ReceiveEventArgs)
        Public Event SessionTerminated(ByVal sender As Object, ByVal e As SessionTerminatedEventArgs)
        Public Event ConnectComplete(ByVal sender As Object, ByVal e As ConnectCompleteEventArgs)
        Public Event FindHostResponse(ByVal sender As Object, ByVal e As FindHostResponseEventArgs)

        Private mLock As New Object
        Private mName As String = ""
        ' Raised by Close and by a lost host; a thread of an earlier session then raises nothing.
        Private mSession As Integer
        Private mInSession As Boolean
        Private mIsHost As Boolean
        Private mDesc As ApplicationDescription
        Private mLocalID, mHostID, mNextID As Integer
        Private mPlayers As New Dictionary(Of Integer, String)
        Private mListener As TcpListener
        ' The host keeps one link per other player; any other peer keeps one, to the host.
        Private mLinks As New Dictionary(Of Integer, TcpClient)
        Private mFindRound, mConnectRound As Integer

        ''' <summary>
        ''' The flags are ignored and the name is only kept here, to go out with a later Host or
        ''' Connect; DirectPlay instead passes the change on to the players already in the session.
        ''' </summary>
        Public Sub SetPeerInformation(ByVal playerInformation As PlayerInformation, ByVal flags As SyncFlags)
            SyncLock mLock
                mName = playerInformation.Name
            End SyncLock
        End Sub

        Public Function GetPeerInformation(ByVal playerID As Integer) As PlayerInformation
            Dim Info As New PlayerInformation
            SyncLock mLock
                If Not mPlayers.ContainsKey(playerID) Then Throw New DirectXException(ResultCode.DoesNotExist)
                Info.Name = mPlayers(playerID)
                Info.IsLocal = (playerID = mLocalID)
            End SyncLock
            Return Info
        End Function

        Public ReadOnly Property ApplicationDescription() As ApplicationDescription
            Get
                SyncLock mLock
                    Return Description()
                End SyncLock
            End Get
        End Property

        Public ReadOnly Property Players() As Integer()
            Get
                SyncLock mLock
                    Return New List(Of Integer)(mPlayers.Keys).ToArray()
                End SyncLock
            End Get
        End Property

        ''' <summary>
        ''' The deviceAddress is ignored and the listener binds to loopback only, so only peers on
        ''' this machine can join, unlike DirectPlay, which listens on the device the address names.
        ''' </summary>
        Public Sub Host(ByVal applicationDescription As ApplicationDescription, ByVal deviceAddress As Address)
            Dim Created As New PlayerCreatedEventArgs
            Dim Port As Integer

            SyncLock mLock
                Close()
                For Port = FirstPort To LastPort
                    Try
                        mListener = New TcpListener(IPAddress.Loopback, Port)
                        mListener.Start()
                        Exit For
                    Catch ex As SocketException
                        mListener = Nothing
                    End Try
                Next
                If mListener Is Nothing Then Throw New DirectXException(ResultCode.NoConnection)

                mInSession = True
                mIsHost = True
                mDesc = applicationDescription
                mDesc.GuidInstance = System.Guid.NewGuid()
                mNextID = New System.Random().Next(1, &H7FFF) * &H10000
                mNextID += 1
                mHostID = mNextID
                mLocalID = mHostID
                mPlayers.Add(mLocalID, mName)
                Created.Message.PlayerID = mLocalID
                Start(AddressOf AcceptLinks, New Object() {mListener, mSession})
            End SyncLock
            RaiseEvent PlayerCreated(Me, Created)
        End Sub

        ''' <summary>
        ''' The userConnectData and flags are ignored, so the host never sees any connect data,
        ''' which DirectPlay hands to the host while it decides whether to let the player in.
        ''' </summary>
        Public Sub Connect(ByVal applicationDescription As ApplicationDescription, ByVal hostAddress As Address, ByVal deviceInformation As Address, ByVal userConnectData As NetworkPacket, ByVal flags As ConnectFlags)
            SyncLock mLock
                mConnectRound += 1
                Start(AddressOf Join, New Object() {applicationDescription, hostAddress, mConnectRound})
            End SyncLock
        End Sub

        ''' <summary>
        ''' The userEnumData and flags are ignored. Instead of a network search, each port is asked
        ''' over TCP in turn. A timeOut of 0 or less becomes 1000 ms, and a count of 0 or less still
        ''' makes one pass.
        ''' </summary>
        Public Sub FindHosts(ByVal applicationDescription As ApplicationDescription, ByVal hostAddress As Address, ByVal deviceInformation As Address, ByVal userEnumData As NetworkPacket, ByVal count As Integer, ByVal retryInterval As Integer, ByVal timeOut As Integer, ByVal flags As FindHostsFlags)
            SyncLock mLock
                Start(AddressOf Find, New Object() {applicationDescription, hostAddress, deviceInformation, count, retryInterval, timeOut, mFindRound})
            End SyncLock
        End Sub

        Public Sub CancelAsyncOperation(ByVal flags As CancelFlags)
            SyncLock mLock
                If (flags And CancelFlags.FindHosts) <> 0 Then mFindRound += 1
            End SyncLock
        End Sub

        ''' <summary>
        ''' Sends to one player, or to all with AllPlayers (0); the sender gets its own copy of a
        ''' message to all unless NoLoopback is set.
        ''' </summary>
        Public Sub SendTo(ByVal playerID As Integer, ByVal sendData As NetworkPacket, ByVal timeOut As Integer, ByVal flags As SendFlags)
            Dim Data() As Byte = sendData.ToArray()
            Dim Msg() As Byte
            Dim ToMe As Boolean
            Dim From As Integer
            Dim Pair As KeyValuePair(Of Integer, TcpClient)

            SyncLock mLock
                If Not mInSession Then Throw New DirectXException(ResultCode.NoConnection)
                If playerID <> AllPlayers And Not mPlayers.ContainsKey(playerID) Then Throw New DirectXException(ResultCode.DoesNotExist)
                From = mLocalID
                Msg = DataMessage(From, playerID, Data)
                If playerID <> mLocalID Then
                    For Each Pair In mLinks
                        ' Anyone but the host sends everything to the host, which passes it on.
                        If Not mIsHost Or playerID = AllPlayers Or playerID = Pair.Key Then WriteTo(Pair.Value, Msg)
                    Next
                End If
                ToMe = (playerID = mLocalID) Or (playerID = AllPlayers And (flags And SendFlags.NoLoopback) = 0)
            End SyncLock
            If ToMe Then RaiseReceive(From, Data)
        End Sub

        ''' <summary>
        ''' Leaves the session; on the host it ends the session for everyone else. Raises nothing
        ''' here.
        ''' </summary>
        Public Sub Close()
            SyncLock mLock
                mSession += 1
                mFindRound += 1
                mConnectRound += 1
                mInSession = False
                mIsHost = False
                If mListener IsNot Nothing Then mListener.Stop()
                mListener = Nothing
                For Each Link As TcpClient In mLinks.Values
                    CloseLink(Link)
                Next
                mLinks.Clear()
                mPlayers.Clear()
            End SyncLock
        End Sub

#Region "Host side"

        Private Sub AcceptLinks(ByVal state As Object)
            Dim Args() As Object = CType(state, Object())
            Dim Listener As TcpListener = CType(Args(0), TcpListener)
            Dim Link As TcpClient
            Do
                Try
                    Link = Listener.AcceptTcpClient()
                Catch ex As Exception
                    Exit Sub ' stopped by Close
                End Try
                Start(AddressOf ServeLink, New Object() {Link, Args(1)})
            Loop
        End Sub

        ''' <summary>
        ''' Answers a FindHosts query, or admits a joining player and then passes on what he sends
        ''' until his link drops.
        ''' </summary>
        Private Sub ServeLink(ByVal state As Object)
            Dim Args() As Object = CType(state, Object())
            Dim Link As TcpClient = CType(Args(0), TcpClient)
            Dim Session As Integer = CInt(Args(1))
            Dim ID, Target As Integer
            Dim Data() As Byte
            Dim Gone As New PlayerDestroyedEventArgs

            Try
                Link.NoDelay = True
                Dim Reader As New BinaryReader(Link.GetStream())
                Select Case Reader.ReadByte()
                    Case MsgFindHost
                        Dim App As New System.Guid(Reader.ReadBytes(16))
                        SyncLock mLock
                            If Session = mSession And (App = mDesc.GuidApplication Or App = System.Guid.Empty) Then
                                WriteTo(Link, DescriptionMessage(MsgFoundHost, Description()))
                            End If
                        End SyncLock
                    Case MsgJoin
                        ID = Admit(Link, Session, Reader)
                        Do While ID <> 0 AndAlso Reader.ReadByte() = MsgData
                            Reader.ReadInt32() ' the sender is the player of this link
                            Target = Reader.ReadInt32()
                            Data = Reader.ReadBytes(Reader.ReadInt32())
                            PassOn(Session, ID, Target, Data)
                        Loop
                End Select
            Catch ex As Exception
                ' The link dropped.
            End Try
            CloseLink(Link)
            If ID = 0 Then Exit Sub

            SyncLock mLock
                If Session <> mSession OrElse Not mLinks.ContainsKey(ID) Then Exit Sub
                mLinks.Remove(ID)
                mPlayers.Remove(ID)
                For Each Other As TcpClient In mLinks.Values
                    WriteTo(Other, IdMessage(MsgDestroyed, ID, Nothing))
                Next
            End SyncLock
            Gone.Message.PlayerID = ID
            RaiseEvent PlayerDestroyed(Me, Gone)
        End Sub

        ''' <summary>
        ''' Returns the new player's id, or 0 when he is refused (wrong session, or full).
        ''' </summary>
        Private Function Admit(ByVal Link As TcpClient, ByVal Session As Integer, ByVal Reader As BinaryReader) As Integer
            Dim App As New System.Guid(Reader.ReadBytes(16))
            Dim Instance As New System.Guid(Reader.ReadBytes(16))
            Dim Name As String = Reader.ReadString()
            Dim Created As New PlayerCreatedEventArgs
            Dim Buffer As New MemoryStream
            Dim Writer As New BinaryWriter(Buffer)
            Dim Pair As KeyValuePair(Of Integer, String)

            SyncLock mLock
                If Session <> mSession Then Return 0
                If App <> mDesc.GuidApplication Or Instance <> mDesc.GuidInstance Then
                    WriteTo(Link, IdMessage(MsgRefused, ResultCode.HostRejectedConnection, Nothing))
                    Return 0
                End If
                If mDesc.MaxPlayers > 0 And mPlayers.Count >= mDesc.MaxPlayers Then
                    WriteTo(Link, IdMessage(MsgRefused, ResultCode.SessionFull, Nothing))
                    Return 0
                End If

                mNextID += 1
                Created.Message.PlayerID = mNextID
                For Each Other As TcpClient In mLinks.Values
                    WriteTo(Other, IdMessage(MsgCreated, mNextID, Name))
                Next
                mLinks.Add(mNextID, Link)
                mPlayers.Add(mNextID, Name)

                Writer.Write(MsgJoined)
                Writer.Write(mNextID)
                Writer.Write(mHostID)
                WriteDescription(Writer, Description())
                Writer.Write(mPlayers.Count)
                For Each Pair In mPlayers
                    Writer.Write(Pair.Key)
                    Writer.Write(Pair.Value)
                Next
                WriteTo(Link, Buffer.ToArray())
            End SyncLock
            RaiseEvent PlayerCreated(Me, Created)
            Return Created.Message.PlayerID
        End Function

        Private Sub PassOn(ByVal Session As Integer, ByVal From As Integer, ByVal Target As Integer, ByVal Data() As Byte)
            Dim Msg() As Byte = DataMessage(From, Target, Data)
            Dim Pair As KeyValuePair(Of Integer, TcpClient)
            SyncLock mLock
                If Session <> mSession Then Exit Sub
                For Each Pair In mLinks
                    If Pair.Key = Target Or (Target = AllPlayers And Pair.Key <> From) Then WriteTo(Pair.Value, Msg)
                Next
            End SyncLock
            If Target = AllPlayers Or Target = mHostID Then RaiseReceive(From, Data)
        End Sub

#End Region

#Region "Joining side"

        Private Sub Join(ByVal state As Object)
            Dim Args() As Object = CType(state, Object())
            Dim Desc As ApplicationDescription = CType(Args(0), ApplicationDescription)
            Dim HostAddress As Address = CType(Args(1), Address)
            Dim Round As Integer = CInt(Args(2))
            Dim Link As New TcpClient
            Dim Reader As BinaryReader = Nothing
            Dim Done As New ConnectCompleteEventArgs
            Dim Joined As New List(Of Integer)
            Dim Session, Count, i As Integer
            Dim Created As PlayerCreatedEventArgs

            Try
                Link.NoDelay = True
                Link.Connect(HostName(HostAddress), HostAddress.Port)
                Dim Buffer As New MemoryStream
                Dim Writer As New BinaryWriter(Buffer)
                Writer.Write(MsgJoin)
                Writer.Write(Desc.GuidApplication.ToByteArray())
                Writer.Write(Desc.GuidInstance.ToByteArray())
                SyncLock mLock
                    Writer.Write(mName)
                End SyncLock
                WriteTo(Link, Buffer.ToArray())

                Reader = New BinaryReader(Link.GetStream())
                If Reader.ReadByte() = MsgJoined Then
                    SyncLock mLock
                        If Round <> mConnectRound Then
                            CloseLink(Link)
                            Exit Sub
                        End If
                        mSession += 1
                        mPlayers.Clear()
                        mLocalID = Reader.ReadInt32()
                        mHostID = Reader.ReadInt32()
                        mDesc = ReadDescription(Reader)
                        Count = Reader.ReadInt32()
                        Joined.Add(mLocalID)
                        For i = 1 To Count
                            Dim ID As Integer = Reader.ReadInt32()
                            mPlayers(ID) = Reader.ReadString()
                            If ID <> mLocalID Then Joined.Add(ID)
                        Next
                        mLinks.Add(mHostID, Link)
                        mIsHost = False
                        mInSession = True
                        Session = mSession
                    End SyncLock
                    Done.Message.ResultCode = ResultCode.Success
                Else
                    Done.Message.ResultCode = CType(Reader.ReadInt32(), ResultCode)
                End If
            Catch ex As Exception
                Done.Message.ResultCode = ResultCode.NoConnection
            End Try

            If Done.Message.ResultCode <> ResultCode.Success Then
                CloseLink(Link)
                If Round = mConnectRound Then RaiseEvent ConnectComplete(Me, Done)
                Exit Sub
            End If
            ' As in DirectPlay, the players (this one first) are told before the connection is.
            For Each ID As Integer In Joined
                Created = New PlayerCreatedEventArgs
                Created.Message.PlayerID = ID
                RaiseEvent PlayerCreated(Me, Created)
            Next
            RaiseEvent ConnectComplete(Me, Done)
            ReadFromHost(Link, Reader, Session)
        End Sub

        Private Sub ReadFromHost(ByVal Link As TcpClient, ByVal Reader As BinaryReader, ByVal Session As Integer)
            Dim ID, From As Integer
            Dim Name As String
            Dim Data() As Byte
            Dim Created As PlayerCreatedEventArgs
            Dim Gone As PlayerDestroyedEventArgs
            Dim Ended As New SessionTerminatedEventArgs

            Try
                Do
                    Select Case Reader.ReadByte()
                        Case MsgCreated
                            ID = Reader.ReadInt32()
                            Name = Reader.ReadString()
                            SyncLock mLock
                                If Session <> mSession Then Exit Sub
                                mPlayers(ID) = Name
                            End SyncLock
                            Created = New PlayerCreatedEventArgs
                            Created.Message.PlayerID = ID
                            RaiseEvent PlayerCreated(Me, Created)
                        Case MsgDestroyed
                            ID = Reader.ReadInt32()
                            SyncLock mLock
                                If Session <> mSession Then Exit Sub
                                mPlayers.Remove(ID)
                            End SyncLock
                            Gone = New PlayerDestroyedEventArgs
                            Gone.Message.PlayerID = ID
                            RaiseEvent PlayerDestroyed(Me, Gone)
                        Case MsgData
                            From = Reader.ReadInt32()
                            Reader.ReadInt32() ' the target: the host sends only what is for this player
                            Data = Reader.ReadBytes(Reader.ReadInt32())
                            If Session <> mSession Then Exit Sub
                            RaiseReceive(From, Data)
                    End Select
                Loop
            Catch ex As Exception
                ' The host closed the session or the link dropped.
            End Try

            SyncLock mLock
                If Session <> mSession Then Exit Sub
                Close()
            End SyncLock
            Ended.Message = New TerminateSessionMessage(ResultCode.ConnectionLost)
            RaiseEvent SessionTerminated(Me, Ended)
        End Sub

        Private Sub Find(ByVal state As Object)
            Dim Args() As Object = CType(state, Object())
            Dim Desc As ApplicationDescription = CType(Args(0), ApplicationDescription)
            Dim HostAddress As Address = CType(Args(1), Address)
            Dim Device As Address = CType(Args(2), Address)
            Dim Count As Integer = CInt(Args(3))
            Dim RetryInterval As Integer = CInt(Args(4))
            Dim TimeOut As Integer = CInt(Args(5))
            Dim Round As Integer = CInt(Args(6))
            Dim Attempt, Port, First, Last As Integer
            Dim Found As New ApplicationDescription
            Dim Response As FindHostResponseEventArgs

            First = FirstPort
            Last = LastPort
            If HostAddress IsNot Nothing AndAlso HostAddress.Port > 0 Then
                First = HostAddress.Port
                Last = HostAddress.Port
            End If
            If TimeOut <= 0 Then TimeOut = 1000

            For Attempt = 1 To System.Math.Max(Count, 1)
                For Port = First To Last
                    If Round <> mFindRound Then Exit Sub
                    If Ask(HostName(HostAddress), Port, Desc.GuidApplication, TimeOut, Found) And Round = mFindRound Then
                        Response = New FindHostResponseEventArgs
                        Response.Message.ApplicationDescription = Found
                        Response.Message.AddressSender = New Address(HostName(HostAddress), Port)
                        Response.Message.AddressDevice = Device
                        RaiseEvent FindHostResponse(Me, Response)
                    End If
                Next
                If Attempt < Count Then Thread.Sleep(RetryInterval)
            Next
        End Sub

        Private Function Ask(ByVal Name As String, ByVal Port As Integer, ByVal App As System.Guid, ByVal TimeOut As Integer, ByRef Found As ApplicationDescription) As Boolean
            Dim Link As New TcpClient
            Dim Buffer As New MemoryStream
            Dim Writer As New BinaryWriter(Buffer)
            Try
                Link.Connect(Name, Port)
                Link.ReceiveTimeout = TimeOut
                Writer.Write(MsgFindHost)
                Writer.Write(App.ToByteArray())
                WriteTo(Link, Buffer.ToArray())
                Dim Reader As New BinaryReader(Link.GetStream())
                If Reader.ReadByte() <> MsgFoundHost Then Return False
                Found = ReadDescription(Reader)
                Return True
            Catch ex As Exception
                Return False
            Finally
                CloseLink(Link)
            End Try
        End Function

#End Region

#Region "Helpers"

        Private Function Description() As ApplicationDescription
            Dim Desc As ApplicationDescription = mDesc
            Desc.CurrentPlayers = mPlayers.Count
            Return Desc
        End Function

        Private Sub RaiseReceive(ByVal From As Integer, ByVal Data() As Byte)
            Dim Args As New ReceiveEventArgs
            Args.Message.SenderID = From
            Args.Message.ReceiveData = New NetworkPacket(Data)
            RaiseEvent Receive(Me, Args)
        End Sub

        Private Shared Function HostName(ByVal HostAddress As Address) As String
            If HostAddress Is Nothing OrElse HostAddress.HostName = "" Then Return "127.0.0.1"
            Return HostAddress.HostName
        End Function

        Private Shared Sub Start(ByVal Work As ParameterizedThreadStart, ByVal State As Object)
            Dim Worker As New Thread(Work)
            Worker.IsBackground = True
            Worker.Start(State)
        End Sub

        Private Shared Sub WriteTo(ByVal Link As TcpClient, ByVal Msg() As Byte)
            Try
                Link.GetStream().Write(Msg, 0, Msg.Length)
            Catch ex As Exception
                ' The link's reader sees the drop.
            End Try
        End Sub

        Private Shared Sub CloseLink(ByVal Link As TcpClient)
            Try
                Link.Client.Shutdown(SocketShutdown.Both)
            Catch ex As Exception
            End Try
            Link.Close()
        End Sub

        ''' <summary>
        ''' A kind byte, an integer, and a string when Text is not Nothing.
        ''' </summary>
        Private Shared Function IdMessage(ByVal Kind As Byte, ByVal Value As Integer, ByVal Text As String) As Byte()
            Dim Buffer As New MemoryStream
            Dim Writer As New BinaryWriter(Buffer)
            Writer.Write(Kind)
            Writer.Write(Value)
            If Text IsNot Nothing Then Writer.Write(Text)
            Return Buffer.ToArray()
        End Function

        Private Shared Function DataMessage(ByVal From As Integer, ByVal Target As Integer, ByVal Data() As Byte) As Byte()
            Dim Buffer As New MemoryStream
            Dim Writer As New BinaryWriter(Buffer)
            Writer.Write(MsgData)
            Writer.Write(From)
            Writer.Write(Target)
            Writer.Write(Data.Length)
            Writer.Write(Data)
            Return Buffer.ToArray()
        End Function

        Private Shared Function DescriptionMessage(ByVal Kind As Byte, ByVal Desc As ApplicationDescription) As Byte()
            Dim Buffer As New MemoryStream
            Dim Writer As New BinaryWriter(Buffer)
            Writer.Write(Kind)
            WriteDescription(Writer, Desc)
            Return Buffer.ToArray()
        End Function

        Private Shared Sub WriteDescription(ByVal Writer As BinaryWriter, ByVal Desc As ApplicationDescription)
            Writer.Write(Desc.GuidApplication.ToByteArray())
            Writer.Write(Desc.GuidInstance.ToByteArray())
            Writer.Write(Desc.SessionName & "")
            Writer.Write(Desc.MaxPlayers)
            Writer.Write(Desc.CurrentPlayers)
        End Sub

        Private Shared Function ReadDescription(ByVal Reader As BinaryReader) As ApplicationDescription
            Dim Desc As New ApplicationDescription
            Desc.GuidApplication = New System.Guid(Reader.ReadBytes(16))
            Desc.GuidInstance = New System.Guid(Reader.ReadBytes(16))
            Desc.SessionName = Reader.ReadString()
            Desc.MaxPlayers = Reader.ReadInt32()
            Desc.CurrentPlayers = Reader.ReadInt32()
            Return Desc
        End Function

#End Region

    End Class

End Namespace
