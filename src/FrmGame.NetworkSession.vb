' Runs the networked lobby and session lifecycle of the game form through the
' clsNetworkGameFramework held in MyNetworkGame. HostNetworkGame or JoinNetworkGame opens a
' session, sets GameState to SettingUp and starts Timer1. While in SettingUp, the ready buttons
' flip between "Y" and "N" and broadcast message 984. The host's own button only turns "Y" once
' EveryoneIsReady finds the other shown buttons ready, after which it sends the game information.
' Timer1_Tick then polls shared fields set elsewhere (DisconnectFromNetwork, WaitToKillServer,
' GameState, UpdateTime, GameTime, EndOfGame) to close connections, request resyncs, run the clock
' and upload scores. Network player IDs map to the eight Player slots through TranslatePlayerID.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all eight ready buttons, but only the button whose slot equals MyTurn
    ''' reacts, so clicking another player's button does nothing. Slot 0 can only turn ready. Every
    ''' other slot toggles between "Y" and "N" and broadcasts the new state with 984.
    ''' </summary>
    Private Sub ButtonReady_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonReady8.Click, ButtonReady7.Click, ButtonReady6.Click, ButtonReady5.Click, ButtonReady4.Click, ButtonReady3.Click, ButtonReady2.Click, ButtonReady1.Click

        If GameState = SettingUp Then 'only allow a game to start while setting up
            ' MyTurn is the local seat index from 0 to 7. HostNetworkGame sets it to 0, so the
            ' host owns ButtonReady1.
            Select Case MyTurn
                Case 0
                    If sender Is ButtonReady1 Then
                        ' Slot 0 has no way back to "N". Each further click while everyone is
                        ' ready repeats the sound, the 984 "Y" broadcast and SendGameInformation.
                        If EveryoneIsReady() Then
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\allready.wav", AudioPlayMode.Background)
                            End If
                            ButtonReady1.Text = "Y"
                            ButtonReady1.BackColor = System.Drawing.Color.Green
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "Y")
                            ' Only the slot 0 path sends game information, and only after the
                            ' readiness check has passed.
                            SendGameInformation(-1)
                        End If
                    End If
                Case 1
                    If sender Is ButtonReady2 Then
                        ' The toggle is decided by the button's current text, so the label itself
                        ' holds this player's ready state.
                        If ButtonReady2.Text = "N" Then
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\player_ready.wav", AudioPlayMode.Background)
                            End If
                            ButtonReady2.Text = "Y"
                            ButtonReady2.BackColor = System.Drawing.Color.Green
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "Y")
                        Else
                            ' Withdrawing readiness also resets ButtonReady1 to "N" on this
                            ' machine. Slot 0's ready mark is therefore cleared whenever another
                            ' player withdraws, and slot 0 must click again.
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = System.Drawing.Color.Red
                            ButtonReady2.Text = "N"
                            ButtonReady2.BackColor = System.Drawing.Color.Red
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "N")
                        End If
                    End If
                Case 2
                    If sender Is ButtonReady3 Then
                        If ButtonReady3.Text = "N" Then
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\player_ready.wav", AudioPlayMode.Background)
                            End If
                            ButtonReady3.Text = "Y"
                            ButtonReady3.BackColor = System.Drawing.Color.Green
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "Y")
                        Else
                            ' Same withdraw rule as slot 1: clear ButtonReady1 together with this
                            ' slot's own button.
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = System.Drawing.Color.Red
                            ButtonReady3.Text = "N"
                            ButtonReady3.BackColor = System.Drawing.Color.Red
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "N")
                        End If
                    End If
                Case 3
                    If sender Is ButtonReady4 Then
                        If ButtonReady4.Text = "N" Then
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\player_ready.wav", AudioPlayMode.Background)
                            End If
                            ButtonReady4.Text = "Y"
                            ButtonReady4.BackColor = System.Drawing.Color.Green
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "Y")
                        Else
                            ' Same withdraw rule: ButtonReady1 and this slot's button both go back
                            ' to red "N".
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = System.Drawing.Color.Red
                            ButtonReady4.Text = "N"
                            ButtonReady4.BackColor = System.Drawing.Color.Red
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "N")
                        End If
                    End If
                Case 4
                    If sender Is ButtonReady5 Then
                        If ButtonReady5.Text = "N" Then
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\player_ready.wav", AudioPlayMode.Background)
                            End If
                            ButtonReady5.Text = "Y"
                            ButtonReady5.BackColor = System.Drawing.Color.Green
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "Y")
                        Else
                            ' Same withdraw rule for slot 4 (ButtonReady5).
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = System.Drawing.Color.Red
                            ButtonReady5.Text = "N"
                            ButtonReady5.BackColor = System.Drawing.Color.Red
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "N")
                        End If
                    End If
                Case 5
                    If sender Is ButtonReady6 Then
                        If ButtonReady6.Text = "N" Then
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\player_ready.wav", AudioPlayMode.Background)
                            End If
                            ButtonReady6.Text = "Y"
                            ButtonReady6.BackColor = System.Drawing.Color.Green
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "Y")
                        Else
                            ' Same withdraw rule for slot 5 (ButtonReady6).
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = System.Drawing.Color.Red
                            ButtonReady6.Text = "N"
                            ButtonReady6.BackColor = System.Drawing.Color.Red
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "N")
                        End If
                    End If
                Case 6
                    If sender Is ButtonReady7 Then
                        If ButtonReady7.Text = "N" Then
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\player_ready.wav", AudioPlayMode.Background)
                            End If
                            ButtonReady7.Text = "Y"
                            ButtonReady7.BackColor = System.Drawing.Color.Green
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "Y")
                        Else
                            ' Same withdraw rule for slot 6 (ButtonReady7).
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = System.Drawing.Color.Red
                            ButtonReady7.Text = "N"
                            ButtonReady7.BackColor = System.Drawing.Color.Red
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "N")
                        End If
                    End If
                Case 7
                    If sender Is ButtonReady8 Then
                        If ButtonReady8.Text = "N" Then
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\player_ready.wav", AudioPlayMode.Background)
                            End If
                            ButtonReady8.Text = "Y"
                            ButtonReady8.BackColor = System.Drawing.Color.Green
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "Y")
                        Else
                            ' Same withdraw rule for slot 7 (ButtonReady8).
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = System.Drawing.Color.Red
                            ButtonReady8.Text = "N"
                            ButtonReady8.BackColor = System.Drawing.Color.Red
                            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 984, "N")
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Reads readiness from the button labels, not from Player().Ready, and skips ButtonReady1
    ''' because that is the caller's own slot. Only the text "N" counts as not ready, so any other
    ''' label passes. For example, with NumPlayers = 3 only buttons 2 and 3 are checked, and buttons
    ''' 4 to 8 are ignored whatever they show.
    ''' </summary>
    Private Function EveryoneIsReady() As Boolean

        ' ButtonReady2 is checked without a NumPlayers test, so a second player is always
        ' required.
        If ButtonReady2.Text = "N" Then
            Return False 'player 2 is in the game but not yet ready
        End If
        If NumPlayers > 2 And ButtonReady3.Text = "N" Then
            Return False 'player 3 is in the game but not yet ready
        End If
        If NumPlayers > 3 And ButtonReady4.Text = "N" Then
            Return False 'player 4 is in the game but not yet ready
        End If
        If NumPlayers > 4 And ButtonReady5.Text = "N" Then
            Return False 'player 5 is in the game but not yet ready
        End If
        If NumPlayers > 5 And ButtonReady6.Text = "N" Then
            Return False 'player 6 is in the game but not yet ready
        End If
        If NumPlayers > 6 And ButtonReady7.Text = "N" Then
            Return False 'player 7 is in the game but not yet ready
        End If
        If NumPlayers > 7 And ButtonReady8.Text = "N" Then
            Return False 'player 8 is in the game but not yet ready
        End If
        Return True
    End Function

    ''' <summary>
    ''' Unlike EveryoneIsReady, this checks the Player().Ready flags of slots 1 to NumPlayers - 1
    ''' and leaves out slot 0. With NumPlayers = 1 the loop body never runs and the result is True.
    ''' Timer1_Tick uses it to enable Button1 on the host.
    ''' </summary>
    Private Function EveryoneIsSetup() As Boolean
        Dim i As Int32 = 0

        For i = 1 To NumPlayers - 1
            If Player(i).Ready = False Then
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Builds the session in two steps, ChooseServiceProvider then CreateSession. A failure in
    ''' either step plays the error sound, shows a message, re-shows Owner and closes this form, so
    ''' the form must already have an Owner. On success it sets up the host as slot 0 and enters
    ''' SettingUp.
    ''' </summary>
    Public Sub HostNetworkGame(ByVal ChallengeMode As Boolean, ByVal mPC As String, ByVal mIP As System.Net.IPAddress, ByVal rIP As System.Net.IPAddress, Optional ByVal SoundIsOn As Boolean = False)

        MyNetworkGame = New clsNetworkGameFramework
        'Choose a DirectPlay Service provider. Use Internet TCP/IP
        If Not MyNetworkGame.ChooseServiceProvider Then
            ' The sound choice here comes from My.Settings, because the SoundOn field is only
            ' assigned from SoundIsOn further down.
            If My.Settings.SoundOn Then
                My.Computer.Audio.Stop()
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
            End If
            MessageBox.Show("Error when choosing the service provider")
            Owner.Visible = True
            Me.Close()
        Else
            ' Call our base class's CreateSession function
            If Not MyNetworkGame.CreateSession Then
                If My.Settings.SoundOn Then
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
                End If
                MessageBox.Show("Error when creating a session")
                Owner.Visible = True
                Me.Close()
            Else
                ' In challenge mode NumRolls starts at 0, otherwise at -1. Timer1_Tick only starts
                ' the turn timer when NumRolls > -1.
                If ChallengeMode Then
                    NumRolls = 0
                    NewRoll = True
                    Me.Text = "Pyramid Challenge - Hosting: " & MyNetworkGame.SessionName
                Else
                    NumRolls = -1
                    NewRoll = True
                    Me.Text = "Pyramid - Hosting: " & MyNetworkGame.SessionName
                End If
                MyPCName = mPC
                MyIP = mIP
                RouterIP = rIP
                SoundOn = SoundIsOn
                If SoundOn Then
                    ButtonSound.BackgroundImage = My.Resources.sndOn
                Else
                    ButtonSound.BackgroundImage = My.Resources.sndOff
                End If

                NetworkGameActive = True
                Hosting = True
                ' NumPlayers is the session's MaxPlayers, not the number of connected peers. It
                ' decides how many ready buttons are shown and checked.
                NumPlayers = MyNetworkGame.DPPeer.ApplicationDescription.MaxPlayers
                NumRounds = 1
                ' Only the host builds the board.
                InitializeBoard()

                Turn = 0
                ' The host always takes seat 0, so ButtonReady1 is the only ready button it can
                ' use.
                MyTurn = 0
                'add your information to Player(0)
                Player(0).Name = MyNetworkGame.PlayerName
                Player(0).ID = MyNetworkGame.PlayerID
                Player(0).Serial = My.Settings.RegSerial
                Player(0).RouterIP = RouterIP.ToString
                GameType = GameTypes.MultiPlayerNetwork
                ' SettingUp is the ready stage. Ready clicks, the start button check and ready
                ' button display only act in this state.
                GameState = SettingUp

                ' Sender ID 999 makes AddChatMessage label the line as "Server".
                AddChatMessage(999, "Welcome " & Player(0).Name & " to " & MyNetworkGame.SessionName)
                UpdatePlayers()
                LabelIP.Text = MyIP.ToString

                Label3.Text = "Ready"
                ' Button1 stays disabled until Timer1_Tick finds EveryoneIsSetup true while in
                ' SettingUp.
                Button1.Enabled = False
                ' Timer1 drives all the polling in Timer1_Tick. Without it, no disconnect, resync,
                ' clock or score upload happens.
                Timer1.Enabled = True

                SizeDialog()
                TextBoxChatSend.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors HostNetworkGame but joins through ChooseSessionToJoin, with the same error path that
    ''' needs an Owner. No board, NumPlayers, MyTurn, NumRolls or player slot is assigned here.
    ''' </summary>
    Public Sub JoinNetworkGame(ByVal mPC As String, ByVal mIP As System.Net.IPAddress, ByVal rIP As System.Net.IPAddress, Optional ByVal SoundIsOn As Boolean = False)

        MyNetworkGame = New clsNetworkGameFramework
        'Choose a DirectPlay Service provider. Use Internet TCP/IP
        If Not MyNetworkGame.ChooseServiceProvider Then
            If My.Settings.SoundOn Then
                My.Computer.Audio.Stop()
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
            End If
            MessageBox.Show("Error when choosing the service provider")
            Owner.Visible = True
            Me.Close()
        Else
            'Bring up the Open Session dialog
            If Not MyNetworkGame.ChooseSessionToJoin Then
                If My.Settings.SoundOn Then
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
                End If
                MessageBox.Show("Error when connecting to a session")
                Owner.Visible = True
                Me.Close()
            Else
                Me.Text = "Pyramid - Joined: " & MyNetworkGame.SessionName
                MyPCName = mPC
                MyIP = mIP
                RouterIP = rIP
                SoundOn = SoundIsOn
                If SoundOn Then
                    ButtonSound.BackgroundImage = My.Resources.sndOn
                Else
                    ButtonSound.BackgroundImage = My.Resources.sndOff
                End If

                NetworkGameActive = True
                Hosting = False

                'the board is initialized by the host on *his* computer and then sent to everyone else

                Turn = 0
                GameType = GameTypes.MultiPlayerNetwork
                ' Entering SettingUp here is what lets the ready buttons and UpdatePlayers' button
                ' display act on the joining machine.
                GameState = SettingUp

                UpdatePlayers()
                LabelIP.Text = MyIP.ToString

                Label3.Text = "Ready"
                Button1.Enabled = False
                Timer1.Enabled = True

                SizeDialog()
                TextBoxChatSend.Focus()

                ' The join sound checks My.Settings.SoundOn, not the SoundOn field that was just
                ' set from SoundIsOn.
                If My.Settings.SoundOn Then
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\join.wav", AudioPlayMode.Background)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' When hosting, this only starts a shutdown countdown that Timer1_Tick finishes. A joined
    ''' player, or a form with no active game, closes at once, with CanClose set first.
    ''' </summary>
    Private Sub ButtonNetwork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNetwork.Click
        If NetworkGameActive Then
            If Hosting Then
                'give me 20 * 500ms sec to disconnect all players and then kill the server
                WaitToKillServer = 20
                ' Disabling these controls keeps the host from starting the countdown twice or
                ' changing settings while clients are told to leave.
                ButtonNetwork.Enabled = False
                GroupBox3.Enabled = False
                ' The broadcast uses 999 as its code, the same ID that AddChatMessage shows as
                ' "Server".
                MyNetworkGame.SendMessage(999, "Disconnect")
            Else
                MyNetworkGame.CloseConnection()
                Owner.Visible = True 'show the network game frame
                CanClose = True
                Me.Close()
            End If
        Else
            Owner.Visible = True 'show the network game frame
            CanClose = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Echoes the line locally under this player's name, then sends the raw text. Empty text is
    ''' still echoed and sent. The Enter key handler below has identical logic, so change both
    ''' together.
    ''' </summary>
    Private Sub ButtonSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSend.Click
        TextBoxChatMessages.AppendText(MyNetworkGame.PlayerName & ": " & TextBoxChatSend.Text & Environment.NewLine)
        TextBoxChatMessages.ScrollToCaret()
        MyNetworkGame.SendMessage(TextBoxChatSend.Text)
        TextBoxChatSend.Text = ""
        TextBoxChatSend.Focus()
    End Sub

    ''' <summary>
    ''' Same steps as ButtonSend_Click, triggered when Enter is released in the input box.
    ''' </summary>
    Private Sub TextBoxChatSend_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxChatSend.KeyUp
        If e.KeyCode = Keys.Enter Then
            TextBoxChatMessages.AppendText(MyNetworkGame.PlayerName & ": " & TextBoxChatSend.Text & Environment.NewLine)
            TextBoxChatMessages.ScrollToCaret()
            MyNetworkGame.SendMessage(TextBoxChatSend.Text)
            TextBoxChatSend.Text = ""
            TextBoxChatSend.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Picks the speaker's label. ID 999 gives "Server". A known ID gives that slot's name. An
    ''' unknown ID gives "Player &lt;id&gt;", for example "Player 12345: hi".
    ''' </summary>
    Private Sub AddChatMessage(ByVal NetworkPlayerID As Int32, ByVal Chat As String)
        Dim i As Int32 = -1

        If NetworkPlayerID = 999 Then
            TextBoxChatMessages.AppendText("Server: " & Chat & Environment.NewLine)
        Else
            i = TranslatePlayerID(NetworkPlayerID)
            ' This range check catches the -1 that TranslatePlayerID returns for an unknown ID.
            If i > -1 And i < 8 Then
                TextBoxChatMessages.AppendText(Player(i).Name & ": " & Chat & Environment.NewLine)
            Else
                TextBoxChatMessages.AppendText("Player " & NetworkPlayerID & ": " & Chat & Environment.NewLine)
            End If
        End If
        TextBoxChatMessages.ScrollToCaret()
        TextBoxChatSend.Focus()
    End Sub

    ''' <summary>
    ''' Linear search over the eight Player slots. If an ID appears twice the lowest slot wins, and
    ''' -1 is returned when no slot matches.
    ''' </summary>
    Public Function TranslatePlayerID(ByVal NetworkPlayerID As Int32) As Int32
        Dim i As Int32 = 0

        For i = 0 To 7
            If Player(i).ID = NetworkPlayerID Then
                Return i
            End If
        Next

        Return -1
    End Function

    ''' <summary>
    ''' Each tick runs every block below in order. Several blocks are counters measured in ticks,
    ''' and the game clock moves one unit every second tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim CurrentPlayers As Int32 = 0
        Dim m As Int32
        Dim s As Int32

        ' After Me.Close the rest of this tick still runs. NetworkGameActive is now False, so the
        ' network blocks below are skipped.
        If DisconnectFromNetwork And Not Hosting Then
            MyNetworkGame.CloseConnection()
            Timer1.Enabled = False
            NetworkGameActive = False
            If SoundOn Then
                My.Computer.Audio.Stop()
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\server_disconnect.wav", AudioPlayMode.Background)
            End If
            MessageBox.Show("Host disconnected", "Network Game", MessageBoxButtons.OK)
            Owner.Visible = True 'show the network game frame
            Me.Close()
        End If

        ' Counts down from the value set in ButtonNetwork_Click. If PlayerCount drops to 1, only
        ' the host is left, so the counter jumps to 1 and the next tick takes it to 0 and closes.
        ' For example, 20 becomes 19, then 1 once all clients have gone, then 0.
        If Hosting And WaitToKillServer <> -1 Then
            WaitToKillServer = WaitToKillServer - 1
            If WaitToKillServer = 0 Then
                MyNetworkGame.CloseConnection()
                Timer1.Enabled = False
                Owner.Visible = True 'show the network game frame
                CanClose = True
                Me.Close()
            Else
                If MyNetworkGame.PlayerCount = 1 Then
                    'no players left, kill the server on the next tick
                    WaitToKillServer = 1
                End If
            End If
        End If

        ' Button1 is enabled here but never disabled again by this timer.
        If NetworkGameActive And Hosting Then
            If GameState = SettingUp Then
                If EveryoneIsSetup() Then 'everyone has a name and has hit ready
                    Button1.Enabled = True
                End If
            End If
        End If

        ' A client compares CheckActivePlayers with ActivePlayers. While they differ, it sends
        ' message 986 on every tick, carrying its ID, serial, router IP, local IP and PC name
        ' separated by commas.
        If NetworkGameActive And Not Hosting Then
            CurrentPlayers = CheckActivePlayers()
            If Not CurrentPlayers = ActivePlayers Then
                'we have to resync all players
                MyNetworkGame.SendMessage(986, MyNetworkGame.PlayerID & ", " & My.Settings.RegSerial & ", " & RouterIP.ToString & ", " & MyIP.ToString & ", " & MyPCName)
            End If
            ' While Waiting, "Need Info" (946) is re-sent every 40 ticks. UpdateTime is shared
            ' with the tile states below.
            If GameState = Waiting Then
                'waiting for the host to send game information
                UpdateTime = UpdateTime + 1
                If UpdateTime = 40 Then
                    UpdateTime = 0
                    MyNetworkGame.SendMessage(946, "Need Info")
                End If
            End If
            ' UpdateTime keeps climbing even while both dice show single digits. The >= 20 test
            ' then fires on the first tick a die loses its digit. For example, a counter left at
            ' 35 reaches 36 and sends at once.
            If GameState = ChooseTiles Or GameState = CaptureTiles Then
                UpdateTime = UpdateTime + 1
                ' In ChooseTiles and CaptureTiles the request is repeated only while a die button does not show
                ' a single digit.
                If Not IsSingleDigit(ButtonDie1.Text) Or Not IsSingleDigit(ButtonDie2.Text) Then
                    If UpdateTime >= 20 Then
                        UpdateTime = 0
                        MyNetworkGame.SendMessage(946, "Need Info")
                    End If
                End If
            End If
        End If

        ' HoverWait is a countdown in ticks set elsewhere. The status label is cleared only on the
        ' tick it reaches 0.
        If HoverWait > 0 Then
            HoverWait = HoverWait - 1
            If HoverWait = 0 Then
                LabelStatus.Text = ""
            End If
        End If

        ' The clock only advances once GameTime is already above 0. It is shown as minutes and
        ' two-digit seconds, for example 125 gives m = 2, s = 5 and "2:05".
        s = 0 : m = 0
        If GameState <> Stopped And GameTime > 0 Then
            If TimeHalf Then
                GameTime = GameTime + 1
                TimeHalf = False
            Else
                TimeHalf = True
            End If

            s = GameTime Mod 60
            m = GameTime \ 60
            If s < 10 Then
                LabelGameTime.Text = m & ":0" & s
            Else
                LabelGameTime.Text = m & ":" & s
            End If
            ' On every tick that the local player is in RollDice with NumRolls above -1, TimerTurn
            ' is enabled and StartTime is set again to GameTime - 1.
            If GameState = RollDice And Turn = MyTurn And NumRolls > -1 Then
                'start my turn timer
                TimerTurn.Enabled = True
                StartTime = GameTime - 1
            End If
        End If

        ' The latch is set before the upload, so a failing upload is not retried on later ticks.
        ' The exception is only logged through configme.DumpErrorInfo along with the game type.
        If EndOfGame And Not SentInfoAtEndOfGame Then
            'update online scores
            SentInfoAtEndOfGame = True
            Try
                OnlineScores(WinnerOfGame, True)
            Catch ex As Exception
                configme.DumpErrorInfo(ErrorLevelList.Level_110, "Game Type: " & GameType & " - Error: " & ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the eight Player names onto their labels, assigning only when the text differs. In
    ''' SettingUp it shows ButtonReady1, ButtonReady2 and the buttons up to NumPlayers. It only ever
    ''' sets Visible to True, so buttons shown earlier stay visible if NumPlayers later falls.
    ''' </summary>
    Public Sub UpdatePlayers()

        If Not LabelPlayer0.Text = Player(0).Name Then LabelPlayer0.Text = Player(0).Name
        If Not LabelPlayer1.Text = Player(1).Name Then LabelPlayer1.Text = Player(1).Name
        If Not LabelPlayer2.Text = Player(2).Name Then LabelPlayer2.Text = Player(2).Name
        If Not LabelPlayer3.Text = Player(3).Name Then LabelPlayer3.Text = Player(3).Name
        If Not LabelPlayer4.Text = Player(4).Name Then LabelPlayer4.Text = Player(4).Name
        If Not LabelPlayer5.Text = Player(5).Name Then LabelPlayer5.Text = Player(5).Name
        If Not LabelPlayer6.Text = Player(6).Name Then LabelPlayer6.Text = Player(6).Name
        If Not LabelPlayer7.Text = Player(7).Name Then LabelPlayer7.Text = Player(7).Name

        If GameState = SettingUp Then
            ButtonReady1.Visible = True
            ButtonReady2.Visible = True
            If NumPlayers > 2 Then ButtonReady3.Visible = True
            If NumPlayers > 3 Then ButtonReady4.Visible = True
            If NumPlayers > 4 Then ButtonReady5.Visible = True
            If NumPlayers > 5 Then ButtonReady6.Visible = True
            If NumPlayers > 6 Then ButtonReady7.Visible = True
            If NumPlayers > 7 Then ButtonReady8.Visible = True
        End If

    End Sub

End Class
