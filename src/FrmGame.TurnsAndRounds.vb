' Runs the game's turn cycle. The main button handler switches on GameState to start a game, roll,
' skip a turn with a penalty, capture tiles or leave setup. EndRound then either deals the board
' for the next round or scores and closes the game. Scores, Turn, Round, NumRolls, NewRoll and
' GameState are form-wide state shared with the other partial files, and each branch updates them
' before it refreshes the labels. In network play the button handler moves Turn only on the host,
' which then sends message 950: Turn, a T/F flag for NewRoll, NumRolls as two characters and a
' three-digit length, followed by the FormatScores text. CheckforWinner does the final scoring by
' rescaling every score before it picks the leader, and EndRound calls it once, at the end of the
' last round.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the main button by GameState: Stopped starts a game, RollDice rolls, ChooseTiles
    ''' skips the turn with a penalty, CaptureTiles captures and SettingUp starts once all are
    ''' ready. EndGame and Waiting do nothing.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        ' tmpTotal has two uses: in ChooseTiles it holds the skip penalty, and in CaptureTiles it
        ' holds the length of the FormatScores text.
        Dim tmpTotal As Integer
        Dim tmpMsg, tmpNewScore As String
        Dim tmpMyNewScoreLen As Integer
        Dim tmpMsg_score, tmpMsg_round As String

        ' The caption overrides GameState: whenever it reads Capture Tiles, the capture branch
        ' runs, whatever state was stored before.
        If Button1.Text = "Capture Tiles" Then GameState = CaptureTiles
        Select Case GameState
            Case Stopped
                ' An offline game starts directly. The host first deals a board and sends it as
                ' message 947 before its own NewGame(False). A non-host peer cannot start a game
                ' and can only send a chat request to player 0.
                If NetworkGameActive = False Then
                    NewGame(True)
                ElseIf Hosting = True Then
                    InitializeBoard()
                    MyNetworkGame.SendMessage(947, GetBoardValues())
                    NewGame(False)
                Else
                    MyNetworkGame.SendMessage(Player(0).ID, Player(MyTurn).ID, 0, "Please start a new game")
                    AddChatMessage(Player(MyTurn).ID, "Requesting host to start a new game")
                End If
            Case RollDice
                ' And binds tighter than Or. In a SinglePlayer game only Turn 0 can roll; in other game
                ' types any turn can.
                If Turn = 0 And GameType = GameTypes.SinglePlayer Or GameType <> GameTypes.SinglePlayer Then
                    ' Rolling only enables TimerTurn and sets StartTime one below GameTime. This
                    ' branch sets no dice values itself.
                    TimerTurn.Enabled = True
                    StartTime = GameTime - 1
                    If SoundOn = True Then
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\dice-shake-roll.wav", AudioPlayMode.Background)
                    End If
                End If
            Case ChooseTiles
                If SoundOn = True Then
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\error.wav", AudioPlayMode.Background)
                End If
                ' If the player answers No, nothing changes and the turn goes on in ChooseTiles.
                If MessageBox.Show("Are you sure you want to skip your turn?", "Pyramid", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The penalty is the dice sum, scaled by the roll count unless NumRolls is -1.
                    ' Example: dice 3 and 4 with NumRolls 1 raise NumRolls to 2 and give a penalty
                    ' of 14. With NumRolls -1 the penalty stays 7 and NumRolls stays -1.
                    tmpTotal = CInt(ButtonDie1.Text) + CInt(ButtonDie2.Text)
                    If NumRolls > -1 Then
                        NumRolls += 1
                        tmpTotal = tmpTotal * NumRolls
                    End If
                    ' The penalty is subtracted with no floor, so a score can go negative. The
                    ' messages show it as a negative amount through 0 - tmpTotal.
                    Player(Turn).Score -= tmpTotal
                    If NetworkGameActive = False Then
                        TextBoxMsg.AppendText(Player(Turn).Name + ": skipped turn, " + CStr(0 - tmpTotal) + " points" + Environment.NewLine)
                    Else
                        TextBoxChatMessages.AppendText(Player(Turn).Name + ": skipped turn, " + CStr(0 - tmpTotal) + " points" + Environment.NewLine)
                    End If
                    ' Only seats 0 to 7 have labels, so a Turn outside that range updates none.
                    ' The Tag text stored here is what the capture branch later appends to message
                    ' 953 for that seat.
                    Select Case Turn
                        Case 0
                            LabelScore0.Text = CStr(Player(Turn).Score)
                            LabelPlayer0.Tag = "skipped turn, " + CStr(0 - tmpTotal) + " points"
                        Case 1
                            LabelScore1.Text = CStr(Player(Turn).Score)
                            LabelPlayer1.Tag = "skipped turn, " + CStr(0 - tmpTotal) + " points"
                        Case 2
                            LabelScore2.Text = CStr(Player(Turn).Score)
                            LabelPlayer2.Tag = "skipped turn, " + CStr(0 - tmpTotal) + " points"
                        Case 3
                            LabelScore3.Text = CStr(Player(Turn).Score)
                            LabelPlayer3.Tag = "skipped turn, " + CStr(0 - tmpTotal) + " points"
                        Case 4
                            LabelScore4.Text = CStr(Player(Turn).Score)
                            LabelPlayer4.Tag = "skipped turn, " + CStr(0 - tmpTotal) + " points"
                        Case 5
                            LabelScore5.Text = CStr(Player(Turn).Score)
                            LabelPlayer5.Tag = "skipped turn, " + CStr(0 - tmpTotal) + " points"
                        Case 6
                            LabelScore6.Text = CStr(Player(Turn).Score)
                            LabelPlayer6.Tag = "skipped turn, " + CStr(0 - tmpTotal) + " points"
                        Case 7
                            LabelScore7.Text = CStr(Player(Turn).Score)
                            LabelPlayer7.Tag = "skipped turn, " + CStr(0 - tmpTotal) + " points"
                    End Select
                    ' Offline, the turn passes to the next index and wraps. Example: with
                    ' NumPlayers 4, Turn 3 becomes 0.
                    If NetworkGameActive = False Then
                        NewRoll = True
                        Turn += 1
                        If Turn = NumPlayers Then Turn = 0
                        Button1.Text = "Start Turn"
                        GameState = RollDice
                        LabelRound.Text = "Round " + CStr(Round) + " - " + Player(Turn).Name + "'s Turn"
                        ' In single player, any seat above 0 gets AITurn, so the computer plays
                        ' it.
                        If Turn > 0 And GameType = GameTypes.SinglePlayer Then
                            AITurn = True
                        End If
                    Else
                        ' Message 952 carries MyTurn, the penalty as four digits and the new score.
                        ' Example: MyTurn 2, penalty 7 and score -30 give "2" + "0007" + "-30".
                        MyNetworkGame.SendMessage(952, CStr(MyTurn) + Format(tmpTotal, "0000") + CStr(Player(Turn).Score))
                        ' Only the host moves Turn and sends message 950; a non-host peer has
                        ' already sent 952 and does nothing more. The Do loop always moves at
                        ' least one seat, then skips seats whose Ready is False, so it only ends
                        ' if some player is Ready.
                        If Hosting = True Then
                            Do
                                Turn += 1
                                If Turn = NumPlayers Then Turn = 0
                            Loop While Player(Turn).Ready = False
                            Button1.Text = "Start Turn"
                            GameState = RollDice
                            LabelRound.Text = "Round " + CStr(Round) + " - " + Player(Turn).Name + "'s Turn"
                            ' On any seat but MyTurn this machine goes to Waiting, and in that
                            ' state the handler does nothing until GameState changes.
                            If Turn <> MyTurn Then
                                Button1.Text = "Waiting"
                                GameState = Waiting
                            End If
                            NewRoll = True
                            ' Builds message 950 in this order: Turn, T or F, NumRolls as two
                            ' characters, the score length as three digits, then the scores.
                            ' Example: Turn 3, NumRolls 4 and a 25-character score text give
                            ' 3T04025 followed by the scores. NewRoll was just set True, so this
                            ' copy always carries T.
                            tmpMsg_score = FormatScores()
                            tmpMyNewScoreLen = Len(tmpMsg_score)
                            tmpMsg_round = CStr(Turn)
                            If NewRoll = False Then
                                tmpMsg_round = tmpMsg_round + "F"
                            Else
                                tmpMsg_round = tmpMsg_round + "T"
                            End If
                            If NumRolls = -1 Then
                                tmpMsg_round = tmpMsg_round + "-1"
                            ElseIf NumRolls < 10 Then
                                tmpMsg_round = tmpMsg_round + "0" + CStr(NumRolls)
                            Else
                                tmpMsg_round = tmpMsg_round + CStr(NumRolls)
                            End If
                            ' The zero padding keeps the length field three characters wide for
                            ' any length under 1000.
                            If tmpMyNewScoreLen < 10 Then
                                tmpMsg_round = tmpMsg_round + "00" + CStr(tmpMyNewScoreLen)
                            ElseIf tmpMyNewScoreLen < 100 Then
                                tmpMsg_round = tmpMsg_round + "0" + CStr(tmpMyNewScoreLen)
                            Else
                                tmpMsg_round = tmpMsg_round + CStr(tmpMyNewScoreLen)
                            End If
                            tmpMsg_round = tmpMsg_round + tmpMsg_score
                            MyNetworkGame.SendMessage(950, tmpMsg_round)
                        End If
                    End If
                End If
            Case CaptureTiles
                ' TryCapture(False) decides whether the selection is taken. When it returns False,
                ' this branch does nothing further.
                If TryCapture(False) = True Then
                    If NetworkGameActive = True Then
                        ' Message 953 starts with TileTags, padded with 5s to nine characters when
                        ' it is three or six long. Then come MyTurn, the digit count of the score,
                        ' the score and this seat's label Tag. Example: a three-character
                        ' TileTags, MyTurn 1 and score 120 give TileTags + 555555 + 1 + 3 + 120 +
                        ' Tag.
                        tmpNewScore = CStr(Player(MyTurn).Score)
                        tmpMsg = CStr(Len(tmpNewScore))
                        If Len(TileTags) = 3 Then
                            tmpNewScore = TileTags + "555555" + CStr(MyTurn) + tmpMsg + CStr(Player(MyTurn).Score)
                        ElseIf Len(TileTags) = 6 Then
                            tmpNewScore = TileTags + "555" + CStr(MyTurn) + tmpMsg + CStr(Player(MyTurn).Score)
                        Else
                            tmpNewScore = TileTags + CStr(MyTurn) + tmpMsg + CStr(Player(MyTurn).Score)
                        End If
                        Select Case MyTurn
                            Case 0
                                tmpNewScore = tmpNewScore & LabelPlayer0.Tag
                            Case 1
                                tmpNewScore = tmpNewScore & LabelPlayer1.Tag
                            Case 2
                                tmpNewScore = tmpNewScore & LabelPlayer2.Tag
                            Case 3
                                tmpNewScore = tmpNewScore & LabelPlayer3.Tag
                            Case 4
                                tmpNewScore = tmpNewScore & LabelPlayer4.Tag
                            Case 5
                                tmpNewScore = tmpNewScore & LabelPlayer5.Tag
                            Case 6
                                tmpNewScore = tmpNewScore & LabelPlayer6.Tag
                            Case 7
                                tmpNewScore = tmpNewScore & LabelPlayer7.Tag
                        End Select
                        MyNetworkGame.SendMessage(953, tmpNewScore)
                        ' Unlike the skip path, the host moves Turn here only when the current
                        ' seat is not Ready. A Ready player therefore keeps the turn after a
                        ' capture.
                        If Hosting = True Then
                            If Player(Turn).Ready = False Then
                                Do
                                    Turn += 1
                                    If Turn = NumPlayers Then Turn = 0
                                Loop While Player(Turn).Ready = False
                            End If
                            LabelRound.Text = "Round " + CStr(Round) + " - " + Player(Turn).Name + "'s Turn"
                            If Turn <> MyTurn Then
                                Button1.Text = "Waiting"
                                GameState = Waiting
                            End If
                            ' When RemoveTiles returns True the round ends. Exit Sub then skips
                            ' the 950 below, leaving EndRound's own messages as the last ones
                            ' sent.
                            If RemoveTiles() = True Then
                                EndRound()
                                Exit Sub
                            End If
                            ' NewRoll follows NumRolls: it is True when NumRolls is -1 and False
                            ' otherwise, and message 950 carries that flag.
                            If NumRolls = -1 Then
                                NewRoll = True
                            Else
                                NewRoll = False
                            End If
                            tmpMsg_score = FormatScores()
                            tmpTotal = Len(tmpMsg_score)
                            tmpMsg_round = CStr(Turn)
                            If NewRoll = False Then
                                tmpMsg_round = tmpMsg_round + "F"
                            Else
                                tmpMsg_round = tmpMsg_round + "T"
                            End If
                            If NumRolls = -1 Then
                                tmpMsg_round = tmpMsg_round + "-1"
                            ElseIf NumRolls < 10 Then
                                tmpMsg_round = tmpMsg_round + "0" + CStr(NumRolls)
                            Else
                                tmpMsg_round = tmpMsg_round + CStr(NumRolls)
                            End If
                            If tmpTotal < 10 Then
                                tmpMsg_round = tmpMsg_round + "00" + CStr(tmpTotal)
                            ElseIf tmpTotal < 100 Then
                                tmpMsg_round = tmpMsg_round + "0" + CStr(tmpTotal)
                            Else
                                tmpMsg_round = tmpMsg_round + CStr(tmpTotal)
                            End If
                            tmpMsg_round = tmpMsg_round + tmpMsg_score
                            MyNetworkGame.SendMessage(950, tmpMsg_round)
                        End If
                    Else
                        ' An offline capture uses the same RemoveTiles and NewRoll rules but
                        ' leaves Turn where it is. AITurn is raised when a single-player seat
                        ' above 0 holds the turn.
                        If RemoveTiles() = True Then
                            EndRound()
                            Exit Sub
                        Else
                            If NumRolls = -1 Then
                                NewRoll = True
                            Else
                                NewRoll = False
                            End If
                            If Turn > 0 And GameType = GameTypes.SinglePlayer Then
                                AITurn = True
                            End If
                        End If
                    End If
                End If
            Case EndGame
            Case SettingUp
                ' Setup only proceeds when the caption is Start Game; with any other caption this
                ' branch does nothing.
                If Button1.Text = "Start Game" Then
                    If SoundOn = True Then
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\allready.wav", AudioPlayMode.Background)
                    End If
                    GameState = Waiting
                    Button1.Text = "Waiting"
                    ' Sends 981 with GameState Waiting first, then 949 with GameTime after NewGame has
                    ' run.
                    If NetworkGameActive = True Then MyNetworkGame.SendMessage(981, CStr(GameState))
                    ' All eight ready buttons are hidden, whatever NumPlayers is.
                    ButtonReady1.Visible = False
                    ButtonReady2.Visible = False
                    ButtonReady3.Visible = False
                    ButtonReady4.Visible = False
                    ButtonReady5.Visible = False
                    ButtonReady6.Visible = False
                    ButtonReady7.Visible = False
                    ButtonReady8.Visible = False
                    Label3.Text = "Score"
                    NewGame(False)
                    Player(0).Ready = True
                    If NetworkGameActive = True Then
                        MyNetworkGame.SendMessage(949, CStr(GameTime))
                    End If
                End If
            Case Waiting
        End Select

    End Sub
    ''' <summary>
    ''' Called when RemoveTiles reports the board cleared. Both callers return right after it, so
    ''' the state and messages it leaves are the final ones for that click.
    ''' </summary>
    Private Sub EndRound()
        Dim x As Integer = 0
        Dim tmpMsg As String = ""
        ' tmpWinnerOfGame stays -1 unless this machine picks a winner, which only offline or host
        ' games do.
        Dim tmpWinnerOfGame As Integer = -1
        Dim tmpMsg_score, tmpMsg_round As String
        Dim tmpSecondWinnerOfGame As Integer
        Dim tmpMsg_len As Integer
        If SoundOn = True Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\end.wav", AudioPlayMode.Background)
        End If
        ' More rounds remain only while NumRounds is above 1 and Round is below it. Example:
        ' NumRounds 3 at Round 2 starts round 3; at Round 3, or whenever NumRounds is 1, the game
        ' ends.
        If NumRounds > 1 And Round < NumRounds Then
            NewRoll = True
            ' A NumRolls of -1 is kept as it is; any other value restarts at 0.
            If NumRolls <> -1 Then NumRolls = 0
            Round += 1
            InitializeBoard()
            GameState = RollDice
            ' configme.GetRandomNumber picks the opening seat between 0 and NumPlayers - 1. In
            ' network play, Turn may still move on below if that seat is not Ready.
            Turn = configme.GetRandomNumber(0, NumPlayers - 1, False)
            LabelRound.Text = "Round " + CStr(Round) + " - " + Player(Turn).Name + "'s Turn"
            ' The tile total, the count of selected tiles and the selection itself are all cleared
            ' before the new board is played.
            AmountSelected = 0
            LabelTileTotal.Text = "0"
            TileTotalCheck(True)
            TilesSelected = 0
            Button1.Text = "Start Turn"
            ClearSelectedTiles()
            If NetworkGameActive = True Then
                ' Message 948 carries the new board as the captions of 88 tile buttons in a fixed
                ' order: 49 from the 0 series, 25 from the 1 series, 9 from the 2 series, 4 from
                ' the 3 series and then Button400. The text can only be read back in that same
                ' order.
                tmpMsg = Button000.Text + Button001.Text + Button002.Text + Button003.Text + Button004.Text + Button005.Text + Button006.Text + Button010.Text + Button011.Text + Button012.Text + Button013.Text + Button014.Text + Button015.Text + Button016.Text + Button020.Text + Button021.Text + Button022.Text + Button023.Text + Button024.Text + Button025.Text + Button026.Text + Button030.Text + Button031.Text + Button032.Text + Button033.Text + Button034.Text + Button035.Text + Button036.Text + Button040.Text + Button041.Text + Button042.Text + Button043.Text + Button044.Text + Button045.Text + Button046.Text + Button050.Text + Button051.Text + Button052.Text + Button053.Text + Button054.Text + Button055.Text + Button056.Text + Button060.Text + Button061.Text + Button062.Text + Button063.Text + Button064.Text + Button065.Text + Button066.Text
                tmpMsg = tmpMsg + Button100.Text + Button101.Text + Button102.Text + Button103.Text + Button104.Text + Button110.Text + Button111.Text + Button112.Text + Button113.Text + Button114.Text + Button120.Text + Button121.Text + Button122.Text + Button123.Text + Button124.Text + Button130.Text + Button131.Text + Button132.Text + Button133.Text + Button134.Text + Button140.Text + Button141.Text + Button142.Text + Button143.Text + Button144.Text
                tmpMsg = tmpMsg + Button200.Text + Button201.Text + Button202.Text + Button210.Text + Button211.Text + Button212.Text + Button220.Text + Button221.Text + Button222.Text
                tmpMsg = tmpMsg + Button300.Text + Button301.Text + Button310.Text + Button311.Text + Button400.Text
                MyNetworkGame.SendMessage(948, tmpMsg)
                ' The opening seat is kept if it is Ready. Otherwise Turn moves to the next Ready
                ' seat, wrapping at NumPlayers.
                If Player(Turn).Ready = False Then
                    Do
                        Turn += 1
                        If Turn = NumPlayers Then Turn = 0
                    Loop While Player(Turn).Ready = False
                End If
                LabelRound.Text = "Round " + CStr(Round) + " - " + Player(Turn).Name + "'s Turn"
                If Turn <> MyTurn Then
                    Button1.Text = "Waiting"
                    GameState = Waiting
                End If
                ' Uses the same 950 layout as Button1_Click. NewRoll was set True above, so the
                ' flag here is always T.
                tmpMsg = FormatScores()
                tmpMsg_len = Len(tmpMsg)
                tmpMsg_round = CStr(Turn)
                If NewRoll = False Then
                    tmpMsg_round = tmpMsg_round + "F"
                Else
                    tmpMsg_round = tmpMsg_round + "T"
                End If
                If NumRolls = -1 Then
                    tmpMsg_round = tmpMsg_round + "-1"
                ElseIf NumRolls < 10 Then
                    tmpMsg_round = tmpMsg_round + "0" + CStr(NumRolls)
                Else
                    tmpMsg_round = tmpMsg_round + CStr(NumRolls)
                End If
                If tmpMsg_len < 10 Then
                    tmpMsg_round = tmpMsg_round + "00" + CStr(tmpMsg_len)
                ElseIf tmpMsg_len < 100 Then
                    tmpMsg_round = tmpMsg_round + "0" + CStr(tmpMsg_len)
                Else
                    tmpMsg_round = tmpMsg_round + CStr(tmpMsg_len)
                End If
                tmpMsg_round = tmpMsg_round + tmpMsg
                MyNetworkGame.SendMessage(950, tmpMsg_round)
            End If
        Else
            ' In the last round the caption returns to Start Game, GameState to Stopped and
            ' TimerGame stops, all before any scoring.
            tmpMsg = ""
            AmountSelected = 0
            LabelTileTotal.Text = "0"
            TileTotalCheck(True)
            TilesSelected = 0
            Button1.Text = "Start Game"
            GameState = Stopped
            TimerGame.Enabled = False
            ' Scores are settled only offline or on the host. A non-host peer computes nothing, so
            ' tmpWinnerOfGame stays -1 and tmpMsg stays empty.
            If NumPlayers > 1 Then
                If NetworkGameActive = False Then
                    ' CheckforWinner(False) rescales every score first, so the message quotes the
                    ' rescaled score. Example: three players and NumRounds 1 turn a raw 50 into
                    ' 150, and the 600 bonus makes 750.
                    tmpWinnerOfGame = CheckforWinner(False)
                    tmpMsg = Player(tmpWinnerOfGame).Name + " has won the game with a score of " + CStr(Player(tmpWinnerOfGame).Score) + " and gets " + CStr(NumPlayers * 200) + " bonus points for a total of " + CStr(Player(tmpWinnerOfGame).Score + NumPlayers * 200) + "!"
                    Player(tmpWinnerOfGame).Score += NumPlayers * 200
                    UpdateScore(tmpWinnerOfGame, "")
                ElseIf Hosting = True Then
                    tmpWinnerOfGame = CheckforWinner(False)
                    tmpMsg = Player(tmpWinnerOfGame).Name + " has won the game with a score of " + CStr(Player(tmpWinnerOfGame).Score) + " and gets " + CStr(NumPlayers * 200) + " bonus points for a total of " + CStr(Player(tmpWinnerOfGame).Score + NumPlayers * 200) + "!"
                    Player(tmpWinnerOfGame).Score += NumPlayers * 200
                    UpdateScore(tmpWinnerOfGame, "")
                    WinnerOfGame = tmpWinnerOfGame
                End If
            Else
                ' In single player x is 0, so only player 0 is scaled: doubled for one round, or
                ' times 1.25 for two, rounded by CInt (101 becomes 126). Any other NumRounds
                ' leaves the score as it is.
                Select Case NumRounds
                    Case 1
                        Player(x).Score *= 2
                    Case 2
                        Player(x).Score = CInt(Player(x).Score * 1.25)
                End Select
                UpdateScore(x, "Final Score")
                tmpMsg = "Thank you for playing!"
            End If
            If NetworkGameActive = True Then
                If Hosting = True Then
                    ' Message 959 holds the three-digit length of the FormatScores text, then the
                    ' scores, then the result line. Before sending it, the host writes each
                    ' player's score to its own chat, passing 999 as the first argument.
                    tmpMsg_score = FormatScores()
                    tmpMsg_len = Len(tmpMsg_score)
                    If tmpMsg_len < 10 Then
                        tmpMsg_round = "00" + CStr(tmpMsg_len) + tmpMsg_score
                    ElseIf tmpMsg_len < 100 Then
                        tmpMsg_round = "0" + CStr(tmpMsg_len) + tmpMsg_score
                    Else
                        tmpMsg_round = CStr(tmpMsg_len) + tmpMsg_score
                    End If
                    tmpSecondWinnerOfGame = 0
                    Dim y As Integer = 0
                    For tmpSecondWinnerOfGame = y To (NumPlayers - 1)
                        AddChatMessage(999, Player(tmpSecondWinnerOfGame).Name + " scored " + Player(tmpSecondWinnerOfGame).Score.ToString())
                    Next
                    AddChatMessage(999, tmpMsg)
                    MyNetworkGame.SendMessage(959, tmpMsg_round + tmpMsg)
                End If
            Else
                ' Offline, the result is shown in a dialog and WinnerOfGame becomes the chosen
                ' index, or 0 in single player. A non-host network peer sets no WinnerOfGame here.
                MessageBox.Show(tmpMsg, "Pyramid", MessageBoxButtons.OK)
                If NumPlayers > 1 Then
                    WinnerOfGame = tmpWinnerOfGame
                Else
                    WinnerOfGame = 0
                End If
            End If


            ' High scores are checked only when mReg.CheckKey returns True. Otherwise
            ' frmStartup.ShowRegBenefits runs once mReg.GetDaysLeft is below 7.
            If mReg.CheckKey("") = True Then
                If CheckHighScores() = True Then
                    If SoundOn = True Then
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\hiscore.wav", AudioPlayMode.Background)
                    End If
                    ' In network play, only this machine's own seat score is announced in chat.
                    ' Offline, the high score list is offered in a dialog instead.
                    If NetworkGameActive = True Then
                        AddChatMessage(Player(MyTurn).ID, "New high score: " + CStr(Player(MyTurn).Score) + " points!")
                    Else
                        If MessageBox.Show("New High scores! View the high score list?", "Pyramid", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                            dlgHighScore.ShowDialog()
                            dlgHighScore.Close()
                        End If
                    End If
                End If
            Else
                If mReg.GetDaysLeft() < 7 Then
                    frmStartup.ShowRegBenefits()
                End If
            End If
        End If
        ' GameState is Stopped only after the last round. The computer gets the turn only when a new
        ' round started and Turn is not the human player at 0.
        If GameState <> Stopped Then
            If Turn > 0 And GameType = GameTypes.SinglePlayer Then
                AITurn = True
            End If
        End If
        ' Any WinnerOfGame other than -1 marks the end of the game. Offline only, the result goes
        ' to OnlineScores with False, and if that throws it is tried once more with True. Each
        ' failure is logged at its own level and never rethrown.
        If WinnerOfGame <> -1 Then
            EndOfGame = True
            If NetworkGameActive = False Then
                SentInfoAtEndOfGame = True
                Try
                    OnlineScores(WinnerOfGame, False)
                Catch excp As Exception
                    configme.DumpErrorInfo(ErrorLevelList.Level_11, "Game Type: " + CStr(GameType) + " - Error: " + excp.ToString)
                    Try
                        OnlineScores(WinnerOfGame, True)
                    Catch excp2 As Exception
                        configme.DumpErrorInfo(ErrorLevelList.Level_110, "Game Type: " + CStr(GameType) + " - Error: " + excp2.ToString)
                    End Try
                End Try

            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the index of the highest score, first multiplying every score in place when
    ''' JustNeedWinner is False. Calling it twice that way multiplies twice. The compare is strict,
    ''' so ties go to the lowest index. With one player it returns 0.
    ''' </summary>
    Private Function CheckforWinner(Optional ByVal JustNeedWinner As Boolean = False) As Integer
        Dim Leader As Integer = 0
        Dim y As Integer

        ' The scaling depends on NumRounds: one round triples each score, two rounds multiply it
        ' by 1.75 rounded by CInt (40 becomes 70), and any other count keeps it. UpdateScore then
        ' labels each score Final Score.
        If JustNeedWinner = False Then
            For y = 0 To NumPlayers - 1
                Select Case NumRounds
                    Case 1
                        Player(y).Score = Player(y).Score * 3
                    Case 2
                        Player(y).Score = CInt(Player(y).Score * 1.75)
                End Select
                UpdateScore(y, "Final Score")
            Next
        End If

        ' The scan starts at seat 1 against Leader 0. Example: scores 30, 50 and 50 return 1.
        For y = 1 To NumPlayers - 1
            If Player(y).Score > Player(Leader).Score Then
                Leader = y
            End If
        Next
        Return Leader
    End Function

End Class
