Imports System.Linq
Imports System.Net
Imports Pyramid

''' <summary>
''' Network play on loopback: the two network classes over the DirectPlay stand-in, then a
''' game between two FrmGame boards from the lobby to the first turn.
''' </summary>
Public Class NetworkTests
    Implements IDisposable

    ' Each test's own session, told apart from any other on this machine.
    Private ReadOnly Session As String = "NetTest " & Guid.NewGuid().ToString("N").Substring(0, 8)
    ''' <summary>
    ''' Holds the four settings the tests overwrite, in a fixed order; Dispose restores them by
    ''' index, so a setting added here must be restored at the matching index there.
    ''' </summary>
    Private ReadOnly OldSettings() As Object = {Settings.SessionName, Settings.NetworkPlayers, Settings.NetworkUserName, Settings.SoundOn}
    ''' <summary>
    ''' Every peer made by Hosting or Joining, or added by hand, goes here; Dispose closes each one,
    ''' so a peer left out would keep its connection after the test.
    ''' </summary>
    Private ReadOnly Sides As New List(Of Side)

    ''' <summary>
    ''' One peer and what its events told.
    ''' </summary>
    Private Class Side
        ''' <summary>
        ''' Each Side owns its own framework instance, and its handlers are attached in the
        ''' constructor, so nothing the peer receives after construction goes unrecorded.
        ''' </summary>
        Public ReadOnly Game As New clsNetworkGameFramework
        ''' <summary>
        ''' Each entry is sender, code and text joined by spaces, e.g. "7 985 2"; the tests compare
        ''' whole lists, so an extra or echoed message fails them.
        ''' </summary>
        Public ReadOnly Got As New List(Of String)
        ''' <summary>
        ''' Each entry is the new player's name and id, e.g. "Joey 7".
        ''' </summary>
        Public ReadOnly Joined As New List(Of String)
        ''' <summary>
        ''' Counts SessionTerminated events; the host-closing test expects 1 on the client and 0 on
        ''' the host.
        ''' </summary>
        Public Ended As Integer

        Public Sub New()
            ' Runs before any handler is attached or any session call is made on this peer.
            Game.ChooseServiceProvider()
            AddHandler Game.MessageArrived, Sub(pID, code, text) Got.Add(pID & " " & code & " " & text)
            AddHandler Game.NewPlayer, Sub(name, id) Joined.Add(name & " " & id)
            AddHandler Game.SessionTerminated, Sub(msg) Ended += 1
        End Sub
    End Class

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so each test gets its
    ''' own Session name and cleanup.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each s As Side In Sides
            s.Game.CloseConnection()
        Next
        ' Lets the close messages arrive before the settings change back and the next test starts
        ' its own session.
        Pump(300)
        Settings.SessionName = CStr(OldSettings(0))
        Settings.NetworkPlayers = CInt(OldSettings(1))
        Settings.NetworkUserName = CStr(OldSettings(2))
        Settings.SoundOn = CBool(OldSettings(3))
    End Sub

    ''' <summary>
    ''' Runs the message loop for ms milliseconds, so that anything still on its way arrives.
    ''' </summary>
    Private Shared Sub Pump(ByVal ms As Integer)
        ' Fixes the end time once; the condition passed to WaitFor turns true only after ms
        ' milliseconds.
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        WaitFor(Function() Date.Now > until)
    End Sub

    ''' <summary>
    ''' Writes this test's session name, seat count and user name into Settings, then creates the
    ''' session; a test that hosts twice reuses the same Session name.
    ''' </summary>
    Private Function Hosting(ByVal name As String, ByVal players As Integer) As Side
        Settings.SessionName = Session
        Settings.NetworkPlayers = players
        Settings.NetworkUserName = name
        Dim host As New Side
        Sides.Add(host)
        ' The host only counts as registered in Sides if creation succeeds; a false result ends
        ' the test here.
        Assert.True(host.Game.CreateSession())
        Return host
    End Function

    ''' <summary>
    ''' Finds host's session as frmJoin does and joins it as name.
    ''' </summary>
    Private Function Joining(ByVal host As Side, ByVal name As String) As Side
        ' Added to Sides before connecting, so Dispose closes it even if an assertion below fails.
        Dim joiner As New Side
        Sides.Add(joiner)
        Dim found As Microsoft.DirectX.DirectPlay.ApplicationDescription = Nothing
        Dim at As Microsoft.DirectX.DirectPlay.Address = Nothing
        ' -1 means no ConnectionResult yet; WaitFor waits for any other code, and 0 is the one
        ' accepted.
        Dim result As Integer = -1
        ' Sessions from other tests or programs on the machine are skipped by comparing
        ' GuidInstance with the host's own; found and at are set together, and the wait is on at.
        AddHandler joiner.Game.EnumHost, Sub(desc, hostAddress, device)
                                             If desc.GuidInstance = host.Game.DPPeer.ApplicationDescription.GuidInstance Then found = desc : at = hostAddress
                                         End Sub
        AddHandler joiner.Game.ConnectionResult, Sub(ok, code) result = code
        joiner.Game.EnumHosts()
        Assert.True(WaitFor(Function() at IsNot Nothing))
        ' Enumeration is cancelled before connecting, once this host has been seen.
        joiner.Game.EnumHostsCancel()
        Assert.Equal(Session, found.SessionName)
        ' The name is set before Connect, so the host's NewPlayer shows it, as in "Joey 7".
        joiner.Game.SetUserInfo(name)
        joiner.Game.Connect(found, at, Nothing)
        Assert.True(WaitFor(Function() result <> -1))
        Assert.Equal(0, result)
        Return joiner
    End Function

    <Fact>
    Public Sub HostSessionIsFoundAndJoined()
        Dim host As Side = Hosting("Hosty", 3)
        Dim thread As Integer = -1
        ' Records the thread NewPlayer is raised on; the test requires it to be the test's own
        ' thread.
        AddHandler host.Game.NewPlayer, Sub(name, id) thread = Threading.Thread.CurrentThread.ManagedThreadId
        Dim joey As Side = Joining(host, "Joey")
        Assert.True(WaitFor(Function() host.Joined.Count = 1))
        Assert.Equal("Joey " & joey.Game.PlayerID, host.Joined(0))
        Assert.Equal(Threading.Thread.CurrentThread.ManagedThreadId, thread)
        ' Two: the host and Joey.
        Assert.Equal(2, host.Game.PlayerCount)
    End Sub

    <Fact>
    Public Sub ChatAndCodedMessagesReachTheOtherSideOnly()
        Dim host As Side = Hosting("Hosty", 2)
        Dim joey As Side = Joining(host, "Joey")
        ' Chat with no code arrives at the host as code 0 with Joey's id as sender.
        joey.Game.SendMessage("hello")
        ' The code-and-text form arrives with the host's id as sender: "id 985 2".
        host.Game.SendMessage(985, "2")
        ' This form arrives as "999 0 Welcome Joey", with 999 where the sender would be.
        host.Game.SendMessage(999, 0, "Welcome Joey")
        Assert.True(WaitFor(Function() host.Got.Count = 1 And joey.Got.Count = 2))
        ' The extra wait gives any stray copy, such as an echo to the sender, time to show up
        ' before the exact lists are checked.
        Pump(300)
        Assert.Equal({joey.Game.PlayerID & " 0 hello"}, host.Got)
        Assert.Equal({host.Game.PlayerID & " 985 2", "999 0 Welcome Joey"}, joey.Got)
    End Sub

    <Fact>
    Public Sub TargetedMessageReachesOnlyItsTarget()
        Dim host As Side = Hosting("Hosty", 3)
        Dim ann As Side = Joining(host, "Ann")
        Dim bob As Side = Joining(host, "Bob")
        ' Targeted form: target id, sender field 999, code 983; Bob gets "999 983 board", and Ann
        ' must get nothing.
        host.Game.SendMessage(bob.Game.PlayerID, 999, 983, "board")
        ' Ann names herself as sender, so the host records her id with code 0.
        ann.Game.SendMessage(host.Game.PlayerID, ann.Game.PlayerID, 0, "Please start a new game")
        Assert.True(WaitFor(Function() bob.Got.Count = 1 And host.Got.Count = 1))
        Pump(300)
        Assert.Equal({"999 983 board"}, bob.Got)
        Assert.Equal({ann.Game.PlayerID & " 0 Please start a new game"}, host.Got)
        Assert.Empty(ann.Got)
    End Sub

    <Fact>
    Public Sub HostClosingEndsTheSessionOnTheClient()
        Dim host As Side = Hosting("Hosty", 2)
        Dim joey As Side = Joining(host, "Joey")
        ' Only the client is expected to see SessionTerminated; the host that closed keeps Ended
        ' at 0.
        host.Game.CloseConnection()
        Assert.True(WaitFor(Function() joey.Ended = 1))
        Pump(300)
        Assert.Equal(0, host.Ended)
        ' Once the session ends, the client counts no players at all.
        Assert.Equal(0, joey.Game.PlayerCount)
    End Sub

    <Fact>
    Public Sub JoinListGoesOnRefreshingAfterAFailedJoin()
        Dim gone As Side = Hosting("Hosty", 2)
        Dim joey As New Side
        Sides.Add(joey)
        ' The dialog is built over Joey's framework, so its join goes through that peer.
        Dim join As New frmJoin(joey.Game)
        ' Only entries starting with this test's Session count, so sessions of other tests on the
        ' machine do not disturb the checks.
        Dim listed As Func(Of List(Of String)) = Function() join.lstSession.Items.Cast(Of Object)().Select(Function(i) i.ToString()).Where(Function(t) t.StartsWith(Session)).ToList()
        Dim told As New List(Of String)
        ' Closes each modal window the dialog opens and keeps its text, so the failed join's
        ' message box does not block the test.
        Dim closer As Timer = Watching(Sub(f)
                                           If f.Modal AndAlso Not f.IsDisposed Then told.Add(MessageText(f)) : f.Close()
                                       End Sub)
        Try
            join.Show()
            Assert.True(WaitFor(Function() listed().Count = 1))
            ' Selects the list item whose text equals the one listed entry.
            join.lstSession.SelectedItem = join.lstSession.Items.Cast(Of Object)().First(Function(i) i.ToString() = listed()(0))
            ' The host goes away before the join, which fails; then another host starts.
            gone.Game.CloseConnection()
            join.btnJoin.PerformClick()
            Assert.True(WaitFor(Function() told.Count = 1))
            Assert.StartsWith("Unable to connect.", told(0))
            Hosting("Hosty", 3)
            ' The list must show exactly one entry with "(Players: 1/3)", so the old two-seat
            ' entry has to be gone and the list still refreshing.
            Assert.True(WaitFor(Function() listed().SequenceEqual({Session & " (Players: 1/3)"})))
        Finally
            ' The closer is stopped before the dialog is disposed.
            closer.Dispose()
            join.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' As two copies play: the client's Join dialog opens before the host starts, lists the
    ''' session, joins; both get ready, the host starts and both show the first turn. Then the
    ''' client asks for the game information before anyone rolled, as it does every 20 s while
    ''' waiting, and takes the host's answer. Any other window (a message box) is closed once the
    ''' join is over or 20 s have passed.
    ''' </summary>
    <Fact>
    Public Sub TwoBoardsPlayFromLobbyToFirstTurn()
        ' Both boards are shown owned by this form, and the driver never closes these three.
        Dim owner As New Form
        Dim host As New FrmGame, client As New FrmGame
        Dim errors As New List(Of Exception)
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(s, e) errors.Add(e.Exception)
        Dim deadline As Date = Date.Now.AddSeconds(20)
        Dim clicked As Boolean = False
        ' Every 100 ms: after the deadline it closes any other window; while a Join dialog is open
        ' and the host has not started, the host starts; once the session shows "(Players: 1/2)",
        ' it clicks Join once, guarded by clicked.
        Dim driver As New Timer With {.Interval = 100}
        AddHandler driver.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        Dim join As frmJoin = TryCast(f, frmJoin)
                                        If Date.Now > deadline And f IsNot host And f IsNot client And f IsNot owner Then
                                            f.Close()
                                        ElseIf join IsNot Nothing And Not host.NetworkGameActive Then
                                            ' Arguments are the PC name, local address and router
                                            ' address, in the order the refusal test sets
                                            ' MyPCName, MyIP and RouterIP; both boards give the
                                            ' same router address.
                                            host.HostNetworkGame(False, "HOSTPC", IPAddress.Parse("10.0.0.1"), IPAddress.Parse("198.51.100.7"))
                                        ElseIf join IsNot Nothing And Not clicked Then
                                            For i As Integer = 0 To join.lstSession.Items.Count - 1
                                                If join.lstSession.Items(i).ToString() = Session & " (Players: 1/2)" Then
                                                    clicked = True
                                                    join.txtUser.Text = "Joey"
                                                    join.lstSession.SelectedIndex = i
                                                    join.btnJoin.PerformClick()
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    Next
                                End Sub
        Settings.SessionName = Session
        Settings.NetworkPlayers = 2
        Settings.NetworkUserName = "Hosty"
        Settings.SoundOn = False
        AddHandler Application.ThreadException, onError
        Try
            host.Show(owner)
            client.Show(owner)
            driver.Start()
            client.JoinNetworkGame("JOINPC", IPAddress.Parse("10.0.0.2"), IPAddress.Parse("198.51.100.7"))
            ' JoinNetworkGame has returned, so from the next tick on the driver closes any stray
            ' window.
            deadline = Date.Now
            Assert.True(client.NetworkGameActive)
            ' Names on both boards show that the join reached both sides.
            Assert.True(WaitFor(Function() client.LabelPlayer0.Text = "Hosty" And client.LabelPlayer1.Text = "Joey" And host.LabelPlayer1.Text = "Joey"))

            ' The client readies itself, then the test waits until the host's board shows that as
            ' "Y" before readying the host.
            client.ButtonReady2.PerformClick()
            Assert.True(WaitFor(Function() host.ButtonReady2.Text = "Y"))
            host.ButtonReady1.PerformClick()
            ' The host's Button1 is clicked only after it is enabled.
            Assert.True(WaitFor(Function() host.Button1.Enabled))
            host.Button1.PerformClick()
            Assert.True(WaitFor(Function() client.LabelRound.Text = "Round 1 - " & host.Player(host.Turn).Name & "'s Turn"))
            Assert.Equal(host.Turn, client.Turn)
            ' Turn 1 is Joey's seat, so the client shows "Start Turn" on its own turn and
            ' "Waiting" otherwise.
            Assert.Equal(If(host.Turn = 1, "Start Turn", "Waiting"), client.Button1.Text)

            ' The client is made to wait with "?" on a die, then sends code 946 "Need Info", as it
            ' does while waiting.
            client.GameState = FrmGame.Waiting
            client.ButtonDie1.Text = "?"
            client.MyNetworkGame.SendMessage(946, "Need Info")
            Assert.True(WaitFor(Function() client.ButtonDie1.Text <> "?"))
            ' No one has rolled yet, so the host's answer leaves the die blank, not "?".
            Assert.Equal("", client.ButtonDie1.Text)
            Assert.Empty(errors)
        Finally
            RemoveHandler Application.ThreadException, onError
            For Each board As FrmGame In {host, client}
                board.NetworkGameActive = False
                If board.MyNetworkGame IsNot Nothing Then board.MyNetworkGame.CloseConnection()
            Next
            ' Lets the close messages arrive before the boards and driver are disposed.
            Pump(300)
            driver.Dispose()
            host.Dispose()
            client.Dispose()
            owner.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A board of two seats, or three with name3, all taken, as the host sees it.
    ''' </summary>
    Private Shared Function HostBoard(ByVal name1 As String, ByVal name2 As String, Optional ByVal name3 As String = "") As FrmGame
        Dim board As New FrmGame
        Dim options As FrmGame.GOptions
        options.Initialize()
        ' Two seats when name3 is empty, else three; HostBoard("Hosty", "Ann") gives two seats,
        ' both taken.
        options.SetGO(If(name3 = "", 2, 3), 1, GameTypes.MultiPlayer, 1)
        options.SetNames(name1, name2, name3)
        board.Show()
        board.MultiplayerGame(options)
        board.CanClose = True
        ' Set after MultiplayerGame, so the board acts as the session's host.
        board.Hosting = True
        Return board
    End Function

    <Fact>
    Public Sub RefusedJoinReachesOnlyTheJoiningPlayer()
        Dim host As Side = Hosting("Hosty", 3)
        Dim ann As Side = Joining(host, "Ann")
        Dim board As FrmGame = HostBoard("Hosty", "Ann")
        Try
            ' With host.Game on the board, the board answers Bob's join for the host.
            board.MyNetworkGame = host.Game
            ' Both seats of the board are taken, so Bob's join is refused.
            Dim bob As Side = Joining(host, "Bob")
            Assert.True(WaitFor(Function() bob.Got.Count = 1))
            Pump(300)
            ' The refusal comes as sender 999, code 999, with the session name, to Bob only.
            Assert.Equal({"999 999 Sorry, but " & Session & " is already full!"}, bob.Got)
            Assert.Empty(ann.Got)
            ' Bob, who never had a seat, leaves: the others are told, and the seats stay. The
            ' handler is called as the leave event calls it, where what it throws is seen.
            CallHidden(board, "MyNetworkGame_RemovePlayer", bob.Game.PlayerID)
            Assert.True(WaitFor(Function() ann.Got.Count = 1))
            Assert.Equal({"999 0 Player " & bob.Game.PlayerID & " has disconnected from the game."}, ann.Got)
            ' Bob had no seat, so his leaving changes none of the seats' names.
            Assert.Equal({"Hosty", "Ann"}, {board.Player(0).Name, board.Player(1).Name})
        Finally
            ' The board lets go of host.Game before closing; Dispose still closes that connection.
            board.MyNetworkGame = Nothing
            board.Close()
        End Try
    End Sub

    <Fact>
    Public Sub JoinerGivingAKeyInUseOnAnotherRouterIsRefused()
        Dim host As Side = Hosting("Hosty", 3)
        Dim ann As Side = Joining(host, "Ann")
        Dim bob As Side = Joining(host, "Bob")
        Dim board As FrmGame = HostBoard("Hosty", "Ann", "Bob")
        Try
            board.MyNetworkGame = host.Game
            board.RouterIP = IPAddress.Parse("198.51.100.7")
            board.MyIP = IPAddress.Parse("10.0.0.1")
            board.MyPCName = "HOSTPC"
            board.ActivePlayers = 3
            board.Player(0).ID = host.Game.PlayerID
            board.Player(1).ID = ann.Game.PlayerID
            board.Player(1).Serial = "ANN-KEY"
            board.Player(1).RouterIP = "203.0.113.1"
            board.Player(2).ID = bob.Game.PlayerID
            ' Bob, behind another router, gives the key that Ann plays with behind hers.
            bob.Game.SendMessage(986, bob.Game.PlayerID & ", ANN-KEY, 203.0.113.2, 10.0.0.3, BOBPC")
            Assert.True(WaitFor(Function() bob.Got.Count = 1))
            Pump(300)
            ' The host answers code 998 with Bob's id and the reason, to Bob only.
            Assert.Equal({host.Game.PlayerID & " 998 " & bob.Game.PlayerID & ", Serial Number in use"}, bob.Got)
            ' Bob's key and router address are stored in his seat even though the key is refused.
            Assert.Equal({"ANN-KEY", "203.0.113.2"}, {board.Player(2).Serial, board.Player(2).RouterIP})
        Finally
            board.MyNetworkGame = Nothing
            board.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClientAsksAgainWhenItsDiceGoBlankLateInATurn()
        Dim host As Side = Hosting("Hosty", 2)
        Dim joey As Side = Joining(host, "Joey")
        Dim board As FrmGame = HostBoard("Hosty", "Joey")
        Try
            ' The form's own timer is off, so only the 50 direct Tick calls below advance it.
            board.Timer1.Enabled = False
            ' The board plays Joey's side: a client in an active network game, choosing tiles with
            ' dice 5 and 3.
            board.Hosting = False
            board.MyNetworkGame = joey.Game
            board.NetworkGameActive = True
            board.ActivePlayers = board.CheckActivePlayers()
            board.GameState = FrmGame.ChooseTiles
            board.ButtonDie1.Text = "5"
            board.ButtonDie2.Text = "3"
            ' The dice show for 30 ticks, then one goes blank: the client asks within 20 more.
            For i As Integer = 1 To 50
                ' Ticks 31 to 50 run with the first die blank, 20 ticks in which code 946 must be
                ' sent.
                If i = 31 Then board.ButtonDie1.Text = ""
                CallHidden(board, "Timer1_Tick", board.Timer1, EventArgs.Empty)
            Next
            Assert.True(WaitFor(Function() host.Got.Count = 1))
            Pump(300)
            Assert.Equal({joey.Game.PlayerID & " 946 Need Info"}, host.Got)
        Finally
            board.NetworkGameActive = False
            board.MyNetworkGame = Nothing
            board.Close()
        End Try
    End Sub

    <Fact>
    Public Sub HostsOwnChallengeSkipRaisesTheCountOnceAndReachesTheOtherBoardWhole()
        Dim host As Side = Hosting("Ann", 2)
        Dim bob As Side = Joining(host, "Bob")
        Dim board As FrmGame = HostBoard("Ann", "Bob")
        Dim other As FrmGame = HostBoard("Ann", "Bob")
        Try
            board.MyNetworkGame = host.Game
            other.Hosting = False
            other.MyNetworkGame = bob.Game
            board.NetworkGameActive = True
            board.Player(0).Ready = True
            board.Player(1).Ready = True
            board.Turn = 0
            ' Eight skips counted; with dice 6 and 6 the next skip costs 9 x 12 = 108.
            board.NumRolls = 8
            board.GameState = FrmGame.ChooseTiles
            board.ButtonDie1.Text = "6"
            board.ButtonDie2.Text = "6"
            board.Button1.Text = "Skip Turn"
            ' With eight skips counted, the next costs 9 x 12 and moves the count to 9; the
            ' penalty of three figures reaches Bob's board whole.
            Assert.Equal(108, PlayTests.Skip(board))
            Assert.Equal(9, board.NumRolls)
            Assert.Equal(1, board.Turn)
            ' Bob's board must show the whole three-digit penalty, in the tag and as "-108" in the
            ' score.
            Assert.True(WaitFor(Function() CStr(other.LabelPlayer0.Tag) = "skipped turn, -108 points"))
            Assert.Equal("-108", other.LabelScore0.Text)
        Finally
            board.NetworkGameActive = False
            board.MyNetworkGame = Nothing
            other.MyNetworkGame = Nothing
            board.Close()
            other.Close()
        End Try
    End Sub

    <Fact>
    Public Sub HostKeepsAClientCaptureMadeWithNoTimeTaken()
        Dim board As FrmGame = HostBoard("Ann", "Bob")
        Try
            ' A fresh framework with no session, so the board has one to hold while the message is
            ' handled.
            board.MyNetworkGame = New clsNetworkGameFramework
            board.Turn = 1
            board.Player(1).Score = 100
            board.ButtonDie1.Text = "1"
            board.ButtonDie2.Text = "2"
            board.Button000.Text = "6"
            ' Bob's 953: tile 000 (6) with dice 1 and 2 at once, 3 x 6 - 0 = 18, so 118.
            CallHidden(board, "NetworkGamePlay", 1, "Tiles", "000555555" & "1" & "3" & "118" & "3 x 6 - 0 = 18")
            ' 100 before, plus 18, gives 118, and the captured tile is hidden.
            Assert.Equal(118, board.Player(1).Score)
            Assert.False(board.Button000.Visible)
        Finally
            board.Close()
        End Try
    End Sub

End Class
