Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

#Region "Network Gaming"

    ''' <summary>
    ''' Handles one game message by its type. The payload is read by fixed character positions, so
    ''' every field's width must match what the sending side writes. The host checks each score a
    ''' player reports and then moves play to the next Ready player. A joined player simply takes
    ''' the values it is given.
    ''' </summary>
    Private Sub NetworkGamePlay(ByVal P As Integer, ByVal mType As String, ByVal Msg As String)
        Select Case mType
            ' Same layout as the one built in the Need Info branch. Example: Turn 2, no new roll,
            ' NumRolls 3, dice 4 and 6, scores "120 45" arrive as "2F0346006120 45", followed by
            ' the board text.
            Case "Sent Info"
                If Not Hosting Then
                    ' Only a joined player that is waiting takes a full state update; the host and
                    ' a player in another state ignore it.
                    If GameState = Waiting Then
                        ' Checking the first character here keeps CInt below from failing on a
                        ' non-digit or an out-of-range slot.
                        If ReadPlayerIndex(Strings.Left(Msg, 1)) = -1 Then Exit Select
                        Dim ScoresLength As Integer = 0
                        Turn = CInt(Strings.Left(Msg, 1))
                        ' Only "F" clears NewRoll; any other character sets it.
                        If Mid(Msg, 2, 1) = "F" Then
                            NewRoll = False
                        Else
                            NewRoll = True
                        End If
                        ' NumRolls takes exactly two characters, either "-1" or a zero-padded 00
                        ' to 99, because the die fields start at position 5.
                        NumRolls = CInt(Mid(Msg, 3, 2))
                        ' The sender pads an empty die text with a space, so Trim turns it back
                        ' into an empty button text.
                        ButtonDie1.Text = Trim(Mid(Msg, 5, 1))
                        ButtonDie2.Text = Trim(Mid(Msg, 6, 1))
                        ' The three-digit length marks where the scores end; everything after them
                        ' is board state for SyncGameBoard.
                        ScoresLength = CInt(Mid(Msg, 7, 3))
                        ApplyScores(Mid(Msg, 10, ScoresLength))
                        SyncGameBoard(Mid(Msg, 10 + ScoresLength))

                        ' The turn controls are first set up as if it were this player's turn,
                        ' then switched back to Waiting when another slot's turn has arrived.
                        GameState = RollDice
                        LabelRound.Text = "Round " & Round & " - " & Player(Turn).Name & "'s Turn"
                        Button1.Text = "Start Turn"
                        Button1.Enabled = True
                        If Turn <> MyTurn Then
                            GameState = Waiting
                            Button1.Text = "Waiting"
                        Else
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\your_turn.wav", AudioPlayMode.Background)
                            End If
                        End If
                        UpdateTime = 0
                    End If
                End If
            Case "Need Info"
                ' Only the host answers. It rebuilds the full state (turn, roll flag, roll count,
                ' dice, score length, scores, visible tiles) and sends it as message 945.
                If Hosting Then
                    Dim Scores As String = ""
                    Dim Length As Integer = 0
                    Dim NetMess As String = ""
                    Scores = FormatScores()
                    Length = Len(Scores)
                    ' Turn is a slot from 0 to 7, so it always takes exactly one character.
                    NetMess = Turn
                    If NewRoll = False Then
                        NetMess = NetMess & "F"
                    Else
                        NetMess = NetMess & "T"
                    End If
                    If NumRolls = -1 Then
                        NetMess = NetMess & "-1"
                    ElseIf NumRolls < 10 Then
                        NetMess = NetMess & "0" & NumRolls
                    Else
                        NetMess = NetMess & NumRolls
                    End If
                    ' Appending a space before taking the first character keeps each die field one
                    ' character wide, even when the button text is empty.
                    NetMess = NetMess & Strings.Left(ButtonDie1.Text & " ", 1)
                    NetMess = NetMess & Strings.Left(ButtonDie2.Text & " ", 1)
                    ' The length is zero-padded to three digits. Example: "120 0 45" has length 8
                    ' and is written as "008".
                    If Length < 10 Then
                        NetMess = NetMess & "00" & Length
                    ElseIf Length < 100 Then
                        NetMess = NetMess & "0" & Length
                    Else
                        NetMess = NetMess & Length
                    End If
                    NetMess = NetMess & Scores & GetTilesVisible()
                    MyNetworkGame.SendMessage(945, NetMess)
                End If
            ' Shorter layout with no dice and no board: turn, F/T, two-character NumRolls,
            ' three-digit score length, then the scores from position 8. The host builds it in the
            ' Skip and Tiles branches and sends it as message 950. Any player acts on it, whatever
            ' its state.
            Case "Turn"
                If ReadPlayerIndex(Strings.Left(Msg, 1)) = -1 Then Exit Select
                Dim ScoresLength As Integer = 0
                Turn = CInt(Strings.Left(Msg, 1))
                If Mid(Msg, 2, 1) = "F" Then
                    NewRoll = False
                Else
                    NewRoll = True
                End If
                NumRolls = CInt(Mid(Msg, 3, 2))
                ScoresLength = CInt(Mid(Msg, 5, 3))
                ApplyScores(Mid(Msg, 8, ScoresLength))
                GameState = RollDice
                LabelRound.Text = "Round " & Round & " - " & Player(Turn).Name & "'s Turn"
                Button1.Text = "Start Turn"
                Button1.Enabled = True
                If Turn <> MyTurn Then
                    GameState = Waiting
                    Button1.Text = "Waiting"
                Else
                    If SoundOn Then
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\your_turn.wav", AudioPlayMode.Background)
                    End If
                End If
                UpdateTime = 0
            ' Layout is the player slot, then one character per die. It counts only when it comes
            ' from the player whose turn it is.
            Case "Rolled"
                Dim T0 As String = ""
                Dim T1 As String = ""
                Dim Index As Integer = 0
                Index = CInt(Strings.Left(Msg, 1))
                If Index = Turn Then
                    T0 = Mid(Msg, 2, 1)
                    T1 = Mid(Msg, 3, 1)
                    ' If either die is not a single digit, the host resends the full 945 state so
                    ' the sender can resync; a joined player does nothing.
                    If IsSingleDigit(T0) = False Or IsSingleDigit(T1) = False Then
                        If Hosting Then
                            Dim Scores As String = ""
                            Dim Length As Integer = 0
                            Dim NetMess As String = ""
                            Scores = FormatScores()
                            Length = Len(Scores)
                            NetMess = Turn
                            If NewRoll = False Then
                                NetMess = NetMess & "F"
                            Else
                                NetMess = NetMess & "T"
                            End If
                            If NumRolls = -1 Then
                                NetMess = NetMess & "-1"
                            ElseIf NumRolls < 10 Then
                                NetMess = NetMess & "0" & NumRolls
                            Else
                                NetMess = NetMess & NumRolls
                            End If
                            NetMess = NetMess & Strings.Left(ButtonDie1.Text & " ", 1)
                            NetMess = NetMess & Strings.Left(ButtonDie2.Text & " ", 1)
                            If Length < 10 Then
                                NetMess = NetMess & "00" & Length
                            ElseIf Length < 100 Then
                                NetMess = NetMess & "0" & Length
                            Else
                                NetMess = NetMess & Length
                            End If
                            NetMess = NetMess & Scores & GetTilesVisible()
                            MyNetworkGame.SendMessage(945, NetMess)
                        End If
                    Else
                        ButtonDie1.Text = T0
                        ButtonDie2.Text = T1
                    End If
                End If
                UpdateTime = 0
            ' Layout is the slot, a four-character penalty, then the claimed new score. Example:
            ' "30010" followed by "90" is slot 3 losing 10 points and claiming a score of 90.
            Case "Skip"
                If ReadPlayerIndex(Strings.Left(Msg, 1)) = -1 Then Exit Select
                Dim TheScore As Integer = 0
                Dim Index As Integer = 0
                Dim Points As Integer = 0
                Index = CInt(Strings.Left(Msg, 1))
                Points = CInt(Mid(Msg, 2, 4))
                TheScore = CInt(Mid(Msg, 6))
                TextBoxChatMessages.AppendText(Player(Index).Name & ": " & "skipped turn, " & -Points & " points" & Environment.NewLine)
                Select Case Index
                    Case 0
                        LabelScore0.Text = TheScore
                        LabelPlayer0.Tag = "skipped turn, " & -Points & " points"
                    Case 1
                        LabelScore1.Text = TheScore
                        LabelPlayer1.Tag = "skipped turn, " & -Points & " points"
                    Case 2
                        LabelScore2.Text = TheScore
                        LabelPlayer2.Tag = "skipped turn, " & -Points & " points"
                    Case 3
                        LabelScore3.Text = TheScore
                        LabelPlayer3.Tag = "skipped turn, " & -Points & " points"
                    Case 4
                        LabelScore4.Text = TheScore
                        LabelPlayer4.Tag = "skipped turn, " & -Points & " points"
                    Case 5
                        LabelScore5.Text = TheScore
                        LabelPlayer5.Tag = "skipped turn, " & -Points & " points"
                    Case 6
                        LabelScore6.Text = TheScore
                        LabelPlayer6.Tag = "skipped turn, " & -Points & " points"
                    Case 7
                        LabelScore7.Text = TheScore
                        LabelPlayer7.Tag = "skipped turn, " & -Points & " points"
                End Select
                If Hosting Then
                    ' The host accepts the skip only if the claimed score is at most the stored
                    ' score minus the penalty, and then stores its own result. Example: stored
                    ' 100, penalty 10. A claim of 90 passes (90 < 91) and 90 is kept. A claim of
                    ' 95 fails and UpdateScore is called instead.
                    If TheScore < Player(Index).Score - Points + 1 Then
                        Player(Index).Score = Player(Index).Score - Points
                    Else
                        UpdateScore(Index, "")
                    End If
                    ' Moves to the next Ready slot and wraps at NumPlayers. At least one slot must
                    ' be Ready, or this loop does not end.
                    Do
                        Turn += 1
                        If Turn = NumPlayers Then
                            Turn = 0
                        End If
                    Loop Until Player(Turn).Ready = True
                    Button1.Text = "Start Turn"
                    GameState = RollDice
                    LabelRound.Text = "Round " & Round & " - " & Player(Turn).Name & "'s Turn"
                    If Turn <> MyTurn Then
                        Button1.Text = "Waiting"
                        GameState = Waiting
                    Else
                        If SoundOn Then
                            My.Computer.Audio.Stop()
                            My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\your_turn.wav", AudioPlayMode.Background)
                        End If
                    End If
                    NewRoll = True
                    ' A NumRolls of -1 is never counted up; any other value goes up by one for the
                    ' skipped turn.
                    If NumRolls <> -1 Then NumRolls += 1
                    Dim Scores As String = ""
                    Dim Length As Integer = 0
                    Dim NetMess As String = ""
                    Scores = FormatScores()
                    Length = Len(Scores)
                    NetMess = Turn
                    If NewRoll = False Then
                        NetMess = NetMess & "F"
                    Else
                        NetMess = NetMess & "T"
                    End If
                    If NumRolls = -1 Then
                        NetMess = NetMess & "-1"
                    ElseIf NumRolls < 10 Then
                        NetMess = NetMess & "0" & NumRolls
                    Else
                        NetMess = NetMess & NumRolls
                    End If
                    If Length < 10 Then
                        NetMess = NetMess & "00" & Length
                    ElseIf Length < 100 Then
                        NetMess = NetMess & "0" & Length
                    Else
                        NetMess = NetMess & Length
                    End If
                    NetMess = NetMess & Scores
                    ' Tells every player whose turn is next, using the Turn layout.
                    MyNetworkGame.SendMessage(950, NetMess)
                Else
                    ' A joined player applies the penalty to its own copy of the score.
                    Player(Index).Score = Player(Index).Score - Points
                End If
                UpdateTime = 0
            ' Layout is three three-character tile tags, the player slot at position 10, a
            ' one-digit score length at 11, the score, then the text for chat. Example:
            ' "000101200" + "3" + "2" + "45" + text selects three tiles, slot 3, score 45, and the
            ' text starts at position 14.
            Case "Tiles"
                If ReadPlayerIndex(Mid(Msg, 10, 1)) = -1 Then Exit Select
                SelectTile(Strings.Left(Msg, 3))
                SelectTile(Mid(Msg, 4, 3))
                SelectTile(Mid(Msg, 7, 3))
                Dim ScoreLength As Integer = 0
                Dim PlayerIndex As Integer = 0
                Dim TheScore As Integer = 0
                PlayerIndex = CInt(Mid(Msg, 10, 1))
                ScoreLength = CInt(Mid(Msg, 11, 1))
                TheScore = CInt(Mid(Msg, 12, ScoreLength))
                TextBoxChatMessages.AppendText(Me.Player(PlayerIndex).Name & ": " & Mid(Msg, ScoreLength + 12) & Environment.NewLine)
                Select Case PlayerIndex
                    Case 0
                        LabelScore0.Text = TheScore
                        LabelPlayer0.Tag = Mid(Msg, ScoreLength + 12)
                    Case 1
                        LabelScore1.Text = TheScore
                        LabelPlayer1.Tag = Mid(Msg, ScoreLength + 12)
                    Case 2
                        LabelScore2.Text = TheScore
                        LabelPlayer2.Tag = Mid(Msg, ScoreLength + 12)
                    Case 3
                        LabelScore3.Text = TheScore
                        LabelPlayer3.Tag = Mid(Msg, ScoreLength + 12)
                    Case 4
                        LabelScore4.Text = TheScore
                        LabelPlayer4.Tag = Mid(Msg, ScoreLength + 12)
                    Case 5
                        LabelScore5.Text = TheScore
                        LabelPlayer5.Tag = Mid(Msg, ScoreLength + 12)
                    Case 6
                        LabelScore6.Text = TheScore
                        LabelPlayer6.Tag = Mid(Msg, ScoreLength + 12)
                    Case 7
                        LabelScore7.Text = TheScore
                        LabelPlayer7.Tag = Mid(Msg, ScoreLength + 12)
                End Select
                RemoveTiles()
                If Hosting Then
                    ' The claimed score may rise by at most the tile sum times a multiplier. The
                    ' multiplier is the dice total when it divides the sum, otherwise the larger
                    ' die (die 1 on a tie). Example: dice 2 and 4 with sum 12 give 12 × 6 = 72.
                    ' With sum 10 they give 10 × 4 = 40.
                    Dim Sum As Integer = TileValueByTag(Strings.Left(Msg, 3)) + TileValueByTag(Mid(Msg, 4, 3)) + TileValueByTag(Mid(Msg, 7, 3))
                    Dim Die As Integer = CInt(ButtonDie1.Text) + CInt(ButtonDie2.Text)
                    If Sum Mod Die = 0 Then
                        If TheScore <= Player(PlayerIndex).Score + Die * Sum Then
                            Player(PlayerIndex).Score = TheScore
                        Else
                            UpdateScore(PlayerIndex, "")
                        End If
                    Else
                        If CInt(ButtonDie2.Text) > CInt(ButtonDie1.Text) Then
                            If TheScore <= Player(PlayerIndex).Score + (CInt(ButtonDie2.Text) * Sum) Then
                                Player(PlayerIndex).Score = TheScore
                            Else
                                UpdateScore(PlayerIndex, "")
                            End If
                        Else
                            If TheScore <= Player(PlayerIndex).Score + (CInt(ButtonDie1.Text) * Sum) Then
                                Player(PlayerIndex).Score = TheScore
                            Else
                                UpdateScore(PlayerIndex, "")
                            End If
                        End If
                    End If
                    Do
                        Turn += 1
                        If Turn = NumPlayers Then
                            Turn = 0
                        End If
                    Loop Until Player(Turn).Ready = True
                    Button1.Text = "Start Turn"
                    GameState = RollDice
                    LabelRound.Text = "Round " & Round & " - " & Me.Player(Turn).Name & "'s Turn"
                    If Turn <> MyTurn Then
                        Button1.Text = "Waiting"
                        GameState = Waiting
                    Else
                        If SoundOn Then
                            My.Computer.Audio.Stop()
                            My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\your_turn.wav", AudioPlayMode.Background)
                        End If
                    End If
                    ' When RemoveTiles reports True the round ends here, and no Turn message is
                    ' sent from this branch.
                    If RemoveTiles() Then
                        EndRound()
                    Else
                        ' NewRoll is True only when NumRolls is -1. Unlike Skip, NumRolls is not
                        ' counted up after a tile move.
                        If NumRolls = -1 Then
                            NewRoll = True
                        Else
                            NewRoll = False
                        End If
                        Dim Scores As String = ""
                        Dim Length As Integer = 0
                        Dim NetMess As String = ""
                        Scores = FormatScores()
                        Length = Len(Scores)
                        NetMess = Turn
                        If NewRoll = False Then
                            NetMess = NetMess & "F"
                        Else
                            NetMess = NetMess & "T"
                        End If
                        If NumRolls = -1 Then
                            NetMess = NetMess & "-1"
                        ElseIf NumRolls < 10 Then
                            NetMess = NetMess & "0" & NumRolls
                        Else
                            NetMess = NetMess & NumRolls
                        End If
                        If Length < 10 Then
                            NetMess = NetMess & "00" & Length
                        ElseIf Length < 100 Then
                            NetMess = NetMess & "0" & Length
                        Else
                            NetMess = NetMess & Length
                        End If
                        NetMess = NetMess & Scores
                        MyNetworkGame.SendMessage(950, NetMess)
                    End If
                Else
                    ' A joined player stores the claimed score without checking it.
                    Me.Player(PlayerIndex).Score = TheScore
                End If
                UpdateTime = 0
            Case "Score"
            Case "Tag"
            Case "Timer"
                ' The whole payload is the game time.
                GameTime = CInt(Msg)
            Case "New Game"
                ' The board comes from the message before NewGame runs, so both players start from
                ' the same layout.
                SetupBoardFromNetwork(Msg)
                NewGame(False)
                ClearSelectedTiles()
            Case "New Round"
                SetupBoardFromNetwork(Msg)
                NewRoll = True
                ' A NumRolls of -1 stays as it is; any other value is reset to 0 for the new
                ' round.
                If NumRolls <> -1 Then NumRolls = 0
                Round += 1
                GameState = Waiting
                AmountSelected = 0
                LabelTileTotal.Text = 0
                TileTotalCheck(True)
                TilesSelected = 0
                Button1.Text = "Waiting"
                ClearSelectedTiles()
                UpdateTime = 0
            Case "Game Over"
                ' Layout is a three-digit score length starting at position 1, the scores, then a
                ' closing text posted to chat after each player's score line.
                Dim ScoresLength As Integer = 0
                ScoresLength = CInt(Mid(Msg, 1, 3))
                ApplyScores(Mid(Msg, 4, ScoresLength))
                For i As Integer = 0 To NumPlayers - 1
                    AddChatMessage(999, Player(i).Name + " scored " + Player(i).Score.ToString)
                Next i
                AddChatMessage(999, Mid(Msg, ScoresLength + 4))
                EndRound()
                WinnerOfGame = CheckforWinner(True)
        End Select
        ' Runs after every message type, so once a winner is recorded, every later message sets
        ' EndOfGame again.
        If WinnerOfGame <> -1 Then
            EndOfGame = True
        End If
    End Sub

    ''' <summary>
    ''' True only for a string that is exactly one character from "0" to "9". Empty text, a space
    ''' and "10" all give False, which lets callers check a field before CInt.
    ''' </summary>
    Private Function IsSingleDigit(ByVal n As String) As Boolean
        Select Case n
            Case "0"
                Return True
            Case "1"
                Return True
            Case "2"
                Return True
            Case "3"
                Return True
            Case "4"
                Return True
            Case "5"
                Return True
            Case "6"
                Return True
            Case "7"
                Return True
            Case "8"
                Return True
            Case "9"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Returns the slot, or -1 when the text is not one digit, the player array is missing, or the
    ''' digit is at least NumPlayers or the array length. Example: "5" with NumPlayers 4 gives -1.
    ''' </summary>
    Private Function ReadPlayerIndex(ByVal s As String) As Integer
        If Not IsSingleDigit(s) Then Return -1
        Dim i As Integer = CInt(s)
        If Player Is Nothing OrElse i >= NumPlayers OrElse i >= Player.Length Then Return -1
        Return i
    End Function

    Private Sub ApplyScores(ByVal scores As String)
        Dim i As Integer = 0
        ' Splits into at most 9 parts, which is enough for the 8 player slots.
        Dim temp() As String = Split(scores, " ", 9, CompareMethod.Text)
        ' Only as many scores as both sides have are applied; players beyond the list keep their
        ' old scores.
        For i = 0 To Math.Min(NumPlayers, temp.Length) - 1
            Player(i).Score = CInt(temp(i))
        Next i
        ' UpdateScore runs once with -1 after all the scores are stored.
        UpdateScore(-1, "")
    End Sub

    ''' <summary>
    ''' Joins the scores of slots 0 to NumPlayers-1 with single spaces, the same form ApplyScores
    ''' reads. Example: 120, 0 and -5 give "120 0 -5". A penalty can leave a score negative, so the
    ''' minus sign is part of the text.
    ''' </summary>
    Private Function FormatScores() As String
        Dim Scores As String = ""
        Dim i As Integer = 0
        Scores = Player(0).Score
        For i = 1 To NumPlayers - 1
            Scores = Scores & " " & Player(i).Score
        Next i
        Return Scores
    End Function

#End Region

End Class
