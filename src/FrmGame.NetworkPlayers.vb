Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The score text is always refreshed. The status Tag is written only when t is given.
    ''' </summary>
    Private Sub UpdateScore(ByVal p As Integer, Optional ByVal t As String = "")
        ' p = player number
        ' t = status (i.e., turn, waiting, etc)

        'Values are added here as player score in a player is recieved from a non-host & players recieves all values when connecting to host
        Select Case p
            ' Reads Player(0) to Player(7) whatever NumPlayers is, so the Player array must always
            ' hold eight entries. A p outside -1..7 changes nothing.
            Case -1 ' Purpose of -1 is to update ALL Players values onto screen
                LabelScore0.Text = Player(0).Score

                ' An empty status leaves the label's previous Tag in place rather than clearing
                ' it.
                If (t) <> "" Then
                    LabelPlayer0.Tag = t
                End If

                LabelScore1.Text = Player(1).Score

                If (t) <> "" Then
                    LabelPlayer1.Tag = t
                End If

                LabelScore2.Text = Player(2).Score

                If (t) <> "" Then
                    LabelPlayer2.Tag = t
                End If

                LabelScore3.Text = Player(3).Score
                If (t) <> "" Then
                    LabelPlayer3.Tag = t
                End If

                LabelScore4.Text = Player(4).Score

                If (t) <> "" Then
                    LabelPlayer4.Tag = t
                End If

                LabelScore5.Text = Player(5).Score

                If (t) <> "" Then
                    LabelPlayer5.Tag = t
                End If

                LabelScore6.Text = Player(6).Score

                If (t) <> "" Then
                    LabelPlayer6.Tag = t
                End If

                LabelScore7.Text = Player(7).Score

                If (t) <> "" Then
                    LabelPlayer7.Tag = t
                End If

            Case 0 ' Player 1
                LabelScore0.Text = Player(p).Score

                If (t) <> "" Then
                    LabelPlayer0.Tag = t
                End If

            Case 1 ' Player 2
                LabelScore1.Text = Player(p).Score

                If (t) <> "" Then
                    LabelPlayer1.Tag = t
                End If

            Case 2 ' Player 3
                LabelScore2.Text = Player(p).Score

                If (t) <> "" Then
                    LabelPlayer2.Tag = t
                End If

            Case 3 'Player 4
                LabelScore3.Text = Player(p).Score
                If (t) <> "" Then
                    LabelPlayer3.Tag = t
                End If

            Case 4 ' Player 5
                LabelScore4.Text = Player(p).Score

                If (t) <> "" Then
                    LabelPlayer4.Tag = t
                End If

            Case 5 ' Player 6
                LabelScore5.Text = Player(p).Score

                If (t) <> "" Then
                    LabelPlayer5.Tag = t
                End If

            Case 6 ' Player 7
                LabelScore6.Text = Player(p).Score

                If (t) <> "" Then
                    LabelPlayer6.Tag = t
                End If

            Case 7 ' Player 8
                LabelScore7.Text = Player(p).Score

                If (t) <> "" Then
                    LabelPlayer7.Tag = t
                End If
        End Select

    End Sub

    Private Sub UpdateGameState(ByVal gs As Integer)
        Select Case gs

            Case Stopped
                Button1.Text = "Start Game"

            Case Waiting
                Button1.Text = "Waiting"
                ' Makes this go off only once
                If GameState = SettingUp And NetworkGameActive = True Then
                    ' If statement is here to stop the 'Ready' notify system

                    ButtonReady1.Visible = False
                    ButtonReady2.Visible = False
                    ButtonReady3.Visible = False
                    ButtonReady4.Visible = False
                    ButtonReady5.Visible = False
                    ButtonReady6.Visible = False
                    ButtonReady7.Visible = False
                    ButtonReady8.Visible = False

                    ' Changes 'Ready' back to 'Score'
                    Label3.Text = "Score"

                    If SoundOn Then
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\allready.wav", AudioPlayMode.Background)
                    End If
                End If

                ' Hides all score labels, then shows the first NumPlayers. Label 0 is always
                ' shown, and a NumPlayers above 8 shows all eight.
                LabelScore1.Visible = False
                LabelScore2.Visible = False
                LabelScore3.Visible = False
                LabelScore4.Visible = False
                LabelScore5.Visible = False
                LabelScore6.Visible = False
                LabelScore7.Visible = False
                LabelScore0.Visible = True
                If NumPlayers > 1 Then
                    LabelScore1.Visible = True
                End If
                If NumPlayers > 2 Then
                    LabelScore2.Visible = True
                End If
                If NumPlayers > 3 Then
                    LabelScore3.Visible = True
                End If
                If NumPlayers > 4 Then
                    LabelScore4.Visible = True
                End If
                If NumPlayers > 5 Then
                    LabelScore5.Visible = True
                End If
                If NumPlayers > 6 Then
                    LabelScore6.Visible = True
                End If
                If NumPlayers > 7 Then
                    LabelScore7.Visible = True
                End If
        End Select
        ' GameState is assigned after the Select, so the GameState = SettingUp check above still sees the
        ' previous state. The Ready buttons, label and sound change only on the step from SettingUp to
        ' Waiting, not on repeated Waiting calls.
        GameState = gs
    End Sub

    ''' <summary>
    ''' Chat controls and the scoring history box are swapped, so exactly one of them is visible at
    ''' a time.
    ''' </summary>
    Private Sub SizeDialog()
        If Not NetworkGameActive Then
            ' This part is not for a network game

            TextBoxChatMessages.Visible = False
            TextBoxChatSend.Visible = False
            ButtonSend.Visible = False
            TextBoxMsg.Visible = True
            GroupBox3.Text = "Scoring History"
        Else
            ' This part is for a network game

            TextBoxChatMessages.Visible = True
            TextBoxChatSend.Visible = True
            ButtonSend.Visible = True
            TextBoxMsg.Visible = False
            GroupBox3.Text = "Network Chat"
        End If
    End Sub

    ' This part deals with opening the game, when another player joins.
    Private Sub MyNetworkGame_NewPlayer(ByVal strName As String, ByVal intID As Integer) Handles MyNetworkGame.NewPlayer

        If SoundOn Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\join.wav", AudioPlayMode.Background)
        End If


        ' A new player has been recieved, add him in when ready
        If Hosting = True Then
            AddNewPlayer(intID, strName)
        End If
    End Sub

    Public Sub AddNewPlayer(ByVal NetworkPlayerID As Integer, ByVal NetworkPlayerName As String)
        Dim e As Integer = 0
        Dim i As Integer
        Dim NumPl As Integer = 0
        i = 0

        ActivePlayers = CheckActivePlayers()
        ' CheckActivePlayers counts names up to the first empty one, so this is the first free
        ' seat only while names stay packed from slot 0. PlayerDisconnected keeps them packed by
        ' shifting.
        e = ActivePlayers ' is the next avaible spot.

        NumPl = NumPlayers
        ' The first free seat equals NumPlayers when every seat is taken, and the join is refused.
        If e <> NumPl Then
            Player(e).ID = NetworkPlayerID
            Player(e).Name = NetworkPlayerName

            ActivePlayers = CheckActivePlayers() ' This is at the end so the client is proberly set up

            ' Reloads defaults
            MyNetworkGame.SendMessage(989, NumPl & ", " & NumRounds & ", " & NumRolls)

            ' Sends welcome  message
            MyNetworkGame.SendMessage(999, 0, "Welcome " & Player(e).Name & " to " & MyNetworkGame.SessionName)

            ' Updates message on scoreboard
            AddChatMessage(999, "Welcome " & Player(e).Name & " to " & MyNetworkGame.SessionName)

            ' Resends all players back to client
            For i = 0 To NumPl - 1
                ' Sends every seat up to NumPlayers - 1, empty ones included (ID 0, blank name).
                ' Message code 800 + seat carries the seat number, e.g. seat 3 is code 803.
                MyNetworkGame.SendMessage(Player(i).ID, i + 800, Player(i).Name)
            Next

            ' Sends updated info to everyone
            UpdatePlayers()
        Else
            'Disallowes 'join if the max number of players is already playing
            MyNetworkGame.SendMessage(NetworkPlayerID, 999, 999, "Sorry, but " & MyNetworkGame.SessionName & " is already full!")
        End If
    End Sub


    Public Sub SendPlayerInfo(Optional ByVal pID As Integer = -1)


        ' Reloads defaults
        MyNetworkGame.SendMessage(989, NumPlayers & ", " & NumRounds & ", " & NumRolls)

        Dim i As Integer = 0
        ' The defaults line is built as "NumPlayers, NumRounds, NumRolls", e.g. "4, 10, 3", and is
        ' sent to everyone even when pID names one player.
        For i = 0 To NumPlayers - 1
            'Resend players
            If pID = -1 Then ' -1 means send to everyone (i.e. when a player has been dropped)
                MyNetworkGame.SendMessage(Player(i).ID, i + 800, Player(i).Name)
            Else ' Specific means (i.e. replyin a specific player after they have joined)
                MyNetworkGame.SendMessage(pID, Player(i).ID, i + 800, Player(i).Name)
            End If

        Next
    End Sub


    ''' <summary>
    ''' Plays the disconnect sound on every peer. Only the host changes seats.
    ''' </summary>
    Private Sub MyNetworkGame_RemovePlayer(ByVal PlayerID As Integer) Handles MyNetworkGame.RemovePlayer
        ' A player has left the game
        Dim p As Integer = -1
        Dim b As String = ""

        If SoundOn Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\player_disconnect.wav", AudioPlayMode.Background)
        End If

        ' Only the host keeps the seat table. A leave event carrying the host's own PlayerID is
        ' ignored.
        If Hosting = True Then
            ' this section is to send players in the lobby bac what palyers are ready or not

            If PlayerID <> MyNetworkGame.PlayerID Then
                ' Gets Player ID number
                p = TranslatePlayerID(PlayerID)
                If p > -1 And p < 8 Then 'Safeguard to ensure it'll work (most likly always does)
                    b = Player(p).Name & " has disconnected from the game."
                Else
                    ' If the player wasnt founded
                    b = "Player " & PlayerID & " has disconnected from the game."
                End If

                ' Prints and sends message to other Players
                PlayerDisconnected(p, b)

            End If
        End If
    End Sub

    ''' <summary>
    ''' The message is shown locally and broadcast under code 999 before any seat changes, so p is
    ''' only read after the message has gone out.
    ''' </summary>
    Public Sub PlayerDisconnected(ByVal p As Integer, ByVal message As String)
        Dim i As Integer = 0
        Dim f As Integer = 0
        Dim e As Integer = 0

        ' Displays message on Host
        AddChatMessage(999, message)

        ' Sends Message to all clients
        MyNetworkGame.SendMessage(999, 0, message)
        ' A connection that never had a seat (p = -1), such as a refused join, leaves the seats as
        ' they are.
        If p = -1 Then Exit Sub


        ' Only while the game is being set up
        If GameState = SettingUp Then
            If Hosting = True Then
                ' This section is for the Host

                ' Shifts Players back a 'place' then clears 'last' player.
                ' For example, player 2 quits, so player 3 goes to 2, then player 4 goes
                ' to 3 and so on. Then, newly emptied last 'player' spot will be reset
                ' Remembers how many Players turn it was
                e = NumPlayers
                ' Example with NumPlayers 4 and p = 1: slot 1 takes slot 2, slot 2 takes slot 3,
                ' and slot 3 is cleared. The loop runs to NumPlayers - 1 even when fewer seats
                ' were filled.
                For i = p To e - 1
                    If i <> e - 1 Then
                        Player(i).Name = Player(i + 1).Name
                        Player(i).ID = Player(i + 1).ID

                    Else
                        ' Empties last 'Player' (i.e. does not shift it up a'place'
                        Player(i).Name = ""
                        Player(i).ID = 0 ' Resets id
                    End If
                Next

                ' Changes number of active players
                ActivePlayers = CheckActivePlayers()

                ' Resends remaining Players to this Player
                For f = 0 To e - 1
                    ' Uses the old count e, so the just-cleared last slot is sent as well.
                    MyNetworkGame.SendMessage(Player(f).ID, f + 800, Player(f).Name)
                Next
                ' Sends updated info to everyone
                UpdatePlayers()
            End If
        Else
            ' Once the game is under way
            Player(p).Ready = False

            If Hosting = True Then
                ' Only do this if the current Palyer left.
                If Turn = p Then
                    ' Sets to Players who are ready

                    Do
                        ' Player(p).Ready was cleared just before, so the leaving player is never
                        ' picked. The loop ends only on a ready slot, so at least one remaining
                        ' player must be ready. Turn wraps from NumPlayers - 1 back to 0.
                        Turn = Turn + 1
                        If Turn = NumPlayers Then
                            Turn = 0
                        End If
                    Loop Until Player(Turn).Ready

                    ' Updates turn
                    Button1.Text = "Start Turn"
                    ' GameState is set directly here, not through UpdateGameState, so score label
                    ' visibility and the 6-to-Waiting sound are not applied.
                    GameState = RollDice
                    LabelRound.Text = "Round " & Round & " - " & Player(Turn).Name & "'s Turn"

                    ' Only the player whose seat equals Turn gets "Start Turn". Everyone else, the
                    ' host included, waits.
                    If Turn <> MyTurn Then
                        ' if turn is not met, update.
                        ' This happens if the charactor who left is the REAL character
                        Button1.Text = "Waiting"
                        GameState = Waiting
                    End If

                    ' Updates Screens
                    Dim ScoreString As String = ""
                    Dim ScoreStringLength As Integer = 0
                    Dim MasterString As String = ""

                    ScoreString = FormatScores()
                    ScoreStringLength = Len(ScoreString)

                    ' Adds in info to start the game
                    MasterString = Turn

                    ' Packet layout: Turn, then T or F for NewRoll, then NumRolls in two
                    ' characters, then the ScoreString length in three digits, then ScoreString.
                    ' Example: Turn 2, NewRoll True, NumRolls 3, 45-character scores gives
                    ' "2T03045" followed by the scores.
                    If NewRoll = False Then
                        MasterString = MasterString & "F"
                    Else
                        MasterString = MasterString & "T"
                    End If


                    ' The two-character width holds only for NumRolls from -1 to 99. -1 is written
                    ' as is, and 0 to 9 get a leading zero.
                    If NumRolls = -1 Then
                        MasterString = MasterString & "-1"
                    ElseIf NumRolls < 10 Then
                        MasterString = MasterString & "0" & NumRolls
                    Else
                        MasterString = MasterString & NumRolls
                    End If

                    ' The three-digit width holds only for a ScoreString of up to 999 characters.
                    If ScoreStringLength < 10 Then
                        MasterString = MasterString & "00" & ScoreStringLength
                    ElseIf ScoreStringLength < 100 Then
                        MasterString = MasterString & "0" & ScoreStringLength
                    Else
                        MasterString = MasterString & ScoreStringLength
                    End If

                    MasterString = MasterString & ScoreString

                    ' Sends packet to everyone for screens be unlock and updated
                    MyNetworkGame.SendMessage(950, MasterString)
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Stops at the first empty name. A filled seat after a gap is not counted. Returns 0 to 8.
    ''' </summary>
    Public Function CheckActivePlayers() As Integer
        ' Checks how many players are active and returns number

        If Player(0).Name <> "" Then
            If Player(1).Name <> "" Then
                If Player(2).Name <> "" Then
                    If Player(3).Name <> "" Then
                        If Player(4).Name <> "" Then
                            If Player(5).Name <> "" Then
                                If Player(6).Name <> "" Then
                                    If Player(7).Name <> "" Then
                                        Return 8
                                    Else
                                        Return 7
                                    End If
                                Else
                                    Return 6
                                End If
                            Else
                                Return 5
                            End If
                        Else
                            Return 4
                        End If
                    Else
                        Return 3
                    End If
                Else
                    Return 2
                End If
            Else
                Return 1
            End If
        Else
            'Just in case, still send back 0 active players if none
            Return 0
        End If
    End Function

    Private Sub MyNetworkGame_SessionTerminated(ByVal msg As Microsoft.DirectX.DirectPlay.TerminateSessionMessage) Handles MyNetworkGame.SessionTerminated
        ' Applicate the termination
        If NetworkGameActive Then
            NetworkGameActive = False
            MessageBox.Show("Session Terminated", "Network Game", MessageBoxButtons.OK)

            'Closes game form once OK button is clicked
            Owner.Visible = True
            Close()
        End If

    End Sub

End Class
