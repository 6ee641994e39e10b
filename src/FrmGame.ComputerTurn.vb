' Plays one computer turn: it may animate the dice, then looks for up to three of the remaining
' tiles whose summed values are divisible by a number taken from the dice. The search runs through
' a fixed series of stages, from the strictest test to the loosest, and each stage draws random
' distinct indices. The winning indices are passed to ChooseTile and TryCapture. If no stage
' succeeds or the capture is refused, the player loses points and the turn moves on. Finally it
' runs RemoveTiles, which may end the round, and then flags the next computer turn or plays a
' sound for player 0.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' AIDifficulty is the attempt budget for every search stage, so a higher value makes it less
    ''' likely that a stage gives up before finding a divisible sum.
    ''' </summary>
    Public Sub AITiles()

        Dim tileCount As Int32, i As Int32, die1 As Int32
        ' The 89-slot array is replaced by the array that GetAvailableTiles returns, and the scan
        ' below reads only slots 0 to 87.
        Dim TilesRemaining(88) As String

        Dim die2 As Int32, tileSum As Int32

        Dim attempts As Int32

        Dim diceSum As Int32, dieDivisor As Int32

        ' Only slots 0 to 2 are used, one per chosen tile.
        Dim picks(3) As Int32
        ' As a local Boolean this starts False, and the small-board branch relies on that when no
        ' test passes.
        Dim tilesFound As Boolean
        ' This becomes True only when no tiles are found or TryCapture returns False.
        Dim mustSkip As Boolean

        ' StartTime is moved back from GameTime by a random amount, and both bounds of that amount
        ' get smaller as AIDifficulty grows.
        StartTime = GameTime - GetRandomNumber(3 + (10 - (AIDifficulty * 0.0005)), 7 + (10 - (AIDifficulty * 0.0005)), False)

        If NewRoll = True Then
            ' The loop runs diceTimes + 1 times, and the faces written last become the roll read
            ' below. When NewRoll is False, whatever the buttons already show is reused.
            Dim diceTimes As Int32 = GetRandomNumber(10, 20, False)
            For i = 0 To diceTimes
                ButtonDie1.Text = Int(6 * Rnd() + 1)
                ButtonDie2.Text = Int(6 * Rnd() + 1)
            Next i
        End If

        picks(0) = -1
        picks(1) = -1
        picks(2) = -1

        ' tileCount becomes the index of the first empty entry, which is the tile count if the list is
        ' packed from the front. If no slot in 0 to 87 is empty, tileCount stays 0 and the small-board
        ' branch below is used.
        TilesRemaining = GetAvailableTiles()
        For i = 0 To 87
            If TilesRemaining(i) = "" Then tileCount = i : Exit For
        Next
        AITurnSequence = 3
        ' For example, dice 4 and 2 give diceSum 6, which drives the divisors of most stages.
        diceSum = CInt(ButtonDie1.Text) + CInt(ButtonDie2.Text)

        ' die1 and die2 hold the two single dice, used as fallback divisors.
        die1 = ButtonDie1.Text
        die2 = ButtonDie2.Text
        ' Three or more tiles are needed for three distinct draws. Each inner loop redraws until
        ' its index differs from every one drawn before it.
        If tileCount > 2 Then

            tileSum = 0
            attempts = 0
            ' Each stage makes at most AIDifficulty + 1 attempts. attempts > AIDifficulty marks a
            ' failed stage and starts the next, looser one. With dice 4 and 2, this first stage
            ' needs three tiles summing to a multiple of 18.
            Do
                picks(0) = GetRandomNumber(0, tileCount - 1, False)
                Do
                    picks(1) = GetRandomNumber(0, tileCount - 1, False)
                    Do
                        picks(2) = GetRandomNumber(0, tileCount - 1, False)
                    Loop While picks(2) = picks(1) Or picks(2) = picks(0)
                Loop While picks(1) = picks(0)
                ' Only complete triples count as attempts, so redraws that just avoid repeated
                ' indices do not use up the budget.
                attempts = attempts + 1
                tileSum = TileValueByTag(TilesRemaining(picks(0))) + TileValueByTag(TilesRemaining(picks(1))) + TileValueByTag(TilesRemaining(picks(2)))
            Loop Until tileSum Mod (diceSum * 3) = 0 Or attempts > AIDifficulty
            If attempts > AIDifficulty Then
                picks(0) = -1
                picks(1) = -1
                picks(2) = -1
                tileSum = 0
                attempts = 0
                Do
                    picks(0) = GetRandomNumber(0, tileCount - 1, False)
                    Do
                        picks(1) = GetRandomNumber(0, tileCount - 1, False)
                        Do
                            picks(2) = GetRandomNumber(0, tileCount - 1, False)
                        Loop While picks(2) = picks(1) Or picks(2) = picks(0)
                    Loop While picks(1) = picks(0)
                    attempts = attempts + 1
                    tileSum = TileValueByTag(TilesRemaining(picks(0))) + TileValueByTag(TilesRemaining(picks(1))) + TileValueByTag(TilesRemaining(picks(2)))
                Loop Until tileSum Mod (diceSum * 2) = 0 Or attempts > AIDifficulty
            End If

            ' This third stage drops to two tiles, so picks(2) stays -1 and only two tiles are
            ' selected if it succeeds. With dice 4 and 2, the pair must sum to a multiple of 12.
            If attempts > AIDifficulty Then
                picks(0) = -1
                picks(1) = -1
                picks(2) = -1
                tileSum = 0
                attempts = 0
                Do
                    picks(0) = GetRandomNumber(0, tileCount - 1, False)
                    Do
                        picks(1) = GetRandomNumber(0, tileCount - 1, False)
                    Loop While picks(1) = picks(0)
                    attempts = attempts + 1
                    tileSum = TileValueByTag(TilesRemaining(picks(0))) + TileValueByTag(TilesRemaining(picks(1)))
                Loop Until tileSum Mod (diceSum * 2) = 0 Or attempts > AIDifficulty
            End If

            ' The fourth stage goes back to three tiles and needs a sum divisible by diceSum
            ' alone, for example 6.
            If attempts > AIDifficulty Then
                picks(0) = -1
                picks(1) = -1
                picks(2) = -1
                tileSum = 0
                attempts = 0
                Do
                    picks(0) = GetRandomNumber(0, tileCount - 1, False)
                    Do
                        picks(1) = GetRandomNumber(0, tileCount - 1, False)
                        Do
                            picks(2) = GetRandomNumber(0, tileCount - 1, False)
                        Loop While picks(2) = picks(1) Or picks(2) = picks(0)
                    Loop While picks(1) = picks(0)
                    attempts = attempts + 1
                    tileSum = TileValueByTag(TilesRemaining(picks(0))) + TileValueByTag(TilesRemaining(picks(1))) + TileValueByTag(TilesRemaining(picks(2)))
                Loop Until tileSum Mod diceSum = 0 Or attempts > AIDifficulty
            End If

            If attempts > AIDifficulty Then
                picks(0) = -1
                picks(1) = -1
                picks(2) = -1
                tileSum = 0
                attempts = 0
                ' The larger die is tried first, and on a tie die2 is taken. Dice 4 and 2 give
                ' divisor 4.
                If die1 > die2 Then dieDivisor = die1 Else dieDivisor = die2
                Do
                    picks(0) = GetRandomNumber(0, tileCount - 1, False)
                    Do
                        picks(1) = GetRandomNumber(0, tileCount - 1, False)
                        Do
                            picks(2) = GetRandomNumber(0, tileCount - 1, False)
                        Loop While picks(2) = picks(1) Or picks(2) = picks(0)
                    Loop While picks(1) = picks(0)
                    attempts = attempts + 1
                    tileSum = TileValueByTag(TilesRemaining(picks(0))) + TileValueByTag(TilesRemaining(picks(1))) + TileValueByTag(TilesRemaining(picks(2)))
                Loop Until tileSum Mod dieDivisor = 0 Or attempts > AIDifficulty

                If attempts > AIDifficulty Then
                    picks(0) = -1
                    picks(1) = -1
                    picks(2) = -1
                    tileSum = 0
                    attempts = 0
                    ' This switches to the other die, 2 in the example. When both dice show the
                    ' same value, the divisor does not change, so this retry repeats the same
                    ' test.
                    If dieDivisor = die1 Then dieDivisor = die2 Else dieDivisor = die1
                    Do
                        picks(0) = GetRandomNumber(0, tileCount - 1, False)
                        Do
                            picks(1) = GetRandomNumber(0, tileCount - 1, False)
                            Do
                                picks(2) = GetRandomNumber(0, tileCount - 1, False)
                            Loop While picks(2) = picks(1) Or picks(2) = picks(0)
                        Loop While picks(1) = picks(0)
                        attempts = attempts + 1
                        tileSum = TileValueByTag(TilesRemaining(picks(0))) + TileValueByTag(TilesRemaining(picks(1))) + TileValueByTag(TilesRemaining(picks(2)))
                    Loop Until tileSum Mod dieDivisor = 0 Or attempts > AIDifficulty
                End If
            End If

            ' Two tiles whose sum divides by diceSum.
            If attempts > AIDifficulty Then
                picks(0) = -1
                picks(1) = -1
                picks(2) = -1
                tileSum = 0
                attempts = 0
                Do
                    picks(0) = GetRandomNumber(0, tileCount - 1, False)
                    Do
                        picks(1) = GetRandomNumber(0, tileCount - 1, False)
                    Loop While picks(1) = picks(0)
                    attempts = attempts + 1
                    tileSum = TileValueByTag(TilesRemaining(picks(0))) + TileValueByTag(TilesRemaining(picks(1)))
                Loop Until tileSum Mod diceSum = 0 Or attempts > AIDifficulty
            End If

            ' The last two-tile stages use the larger die and then the smaller one. If both fail,
            ' a single tile is tried.
            If attempts > AIDifficulty Then
                picks(0) = -1
                picks(1) = -1
                picks(2) = -1
                tileSum = 0
                attempts = 0
                If die1 > die2 Then dieDivisor = die1 Else dieDivisor = die2
                Do
                    picks(0) = GetRandomNumber(0, tileCount - 1, False)
                    Do
                        picks(1) = GetRandomNumber(0, tileCount - 1, False)
                    Loop While picks(1) = picks(0)
                    attempts = attempts + 1
                    tileSum = TileValueByTag(TilesRemaining(picks(0))) + TileValueByTag(TilesRemaining(picks(1)))
                Loop Until tileSum Mod dieDivisor = 0 Or attempts > AIDifficulty
                If attempts > AIDifficulty Then
                    picks(0) = -1
                    picks(1) = -1
                    picks(2) = -1
                    tileSum = 0
                    attempts = 0
                    If dieDivisor = die1 Then dieDivisor = die2 Else dieDivisor = die1
                    Do
                        picks(0) = GetRandomNumber(0, tileCount - 1, False)
                        Do
                            picks(1) = GetRandomNumber(0, tileCount - 1, False)
                        Loop While picks(1) = picks(0)
                        attempts = attempts + 1
                        tileSum = TileValueByTag(TilesRemaining(picks(0))) + TileValueByTag(TilesRemaining(picks(1)))
                    Loop Until tileSum Mod dieDivisor = 0 Or attempts > AIDifficulty
                    If attempts > AIDifficulty Then
                        picks(0) = -1
                        picks(1) = -1
                        picks(2) = -1
                        tileSum = 0
                        attempts = 0
                        ' A single tile passes if its value divides by diceSum, die1 or die2. With
                        ' dice 4 and 2, a tile worth 8 passes through die1.
                        Do
                            picks(0) = GetRandomNumber(0, tileCount - 1, False)
                            attempts = attempts + 1
                            tileSum = TileValueByTag(TilesRemaining(picks(0)))
                        Loop Until tileSum Mod diceSum = 0 Or tileSum Mod die1 = 0 Or tileSum Mod die2 = 0 Or attempts > AIDifficulty
                        ' In the branch for three or more tiles, this is the only way tilesFound
                        ' ends up False.
                        If attempts > AIDifficulty Then
                            picks(0) = -1
                            picks(1) = -1
                            picks(2) = -1
                            tilesFound = False
                        Else
                            tilesFound = True
                        End If
                    Else
                        tilesFound = True
                    End If
                Else
                    tilesFound = True
                End If
            Else
                ' This is reached whenever any stage before the two-tile divisor stages has
                ' already succeeded.
                tilesFound = True
            End If
        Else
            ' With fewer than three tiles there is no random search: index 0 is always used.
            picks(0) = 0
            picks(1) = -1
            picks(2) = -1

            ' A count of 2 takes both tiles. A count of 0 or 1 takes index 0 alone.
            If tileCount = 2 Then
                picks(1) = 1
                tileSum = TileValueByTag(TilesRemaining(picks(0))) + TileValueByTag(TilesRemaining(picks(1)))
                ' The pair passes if its sum divides by diceSum or by either die, which is the
                ' loosest test from the larger branch.
                If tileSum Mod diceSum = 0 Or tileSum Mod die1 = 0 Or tileSum Mod die2 = 0 Then
                    tilesFound = True
                End If
            Else
                tileSum = TileValueByTag(TilesRemaining(picks(0)))
                If tileSum Mod diceSum = 0 Or tileSum Mod die1 = 0 Or tileSum Mod die2 = 0 Then
                    tilesFound = True
                End If
            End If
        End If

        ' picks hold indices into TilesRemaining, and -1 marks an unused slot. The counters are
        ' zeroed before ChooseTile builds the selection. A rejected capture is penalised the same
        ' as finding no tiles.
        If tilesFound = True Then

            AmountSelected = 0 : TilesSelected = 0
            ' Tiles are chosen in pick order, and unused slots are skipped through the -1 check.
            ChooseTile(TilesRemaining(picks(0)))
            If picks(1) > -1 Then ChooseTile(TilesRemaining(picks(1)))
            If picks(2) > -1 Then ChooseTile(TilesRemaining(picks(2)))
            ' If the capture is refused, the same skip penalty as an empty search is applied.
            If TryCapture(True) = False Then mustSkip = True
            ClearSelectedTiles()
        Else
            mustSkip = True
        End If


        'skip tiles
        If mustSkip = True Then
            ' The penalty starts at the dice total, for example 6 for 4 and 2.
            Dim penalty As Int32 = CInt(ButtonDie1.Text) + CInt(ButtonDie2.Text)
            ' Both statements after Then are conditional, so NumRolls is increased and the penalty
            ' multiplied only when NumRolls is above -1. Starting from NumRolls 0, the penalty
            ' stays 6; starting from 1 it becomes 12.
            If NumRolls > -1 Then NumRolls = NumRolls + 1 : penalty = penalty * NumRolls
            Player(Turn).Score = Player(Turn).Score - penalty
            ' 0 - penalty shows the penalty as a negative number.
            If NetworkGameActive = False Then TextBoxMsg.AppendText(Player(Turn).Name & ": skipped turn, " & 0 - penalty & " points" & Chr(13) & Chr(10))
            ' Only Turn values 0 to 7 have score and name labels; any other value leaves the
            ' labels unchanged.
            Select Case Turn
                Case 0
                    LabelScore0.Text = Player(Turn).Score
                    LabelPlayer0.Tag = "skipped turn, " & 0 - penalty & " points"
                Case 1
                    LabelScore1.Text = Player(Turn).Score
                    LabelPlayer1.Tag = "skipped turn, " & 0 - penalty & " points"
                Case 2
                    LabelScore2.Text = Player(Turn).Score
                    LabelPlayer2.Tag = "skipped turn, " & 0 - penalty & " points"
                Case 3
                    LabelScore3.Text = Player(Turn).Score
                    LabelPlayer3.Tag = "skipped turn, " & 0 - penalty & " points"
                Case 4
                    LabelScore4.Text = Player(Turn).Score
                    LabelPlayer4.Tag = "skipped turn, " & 0 - penalty & " points"
                Case 5
                    LabelScore5.Text = Player(Turn).Score
                    LabelPlayer5.Tag = "skipped turn, " & 0 - penalty & " points"
                Case 6
                    LabelScore6.Text = Player(Turn).Score
                    LabelPlayer6.Tag = "skipped turn, " & 0 - penalty & " points"
                Case 7
                    LabelScore7.Text = Player(Turn).Score
                    LabelPlayer7.Tag = "skipped turn, " & 0 - penalty & " points"
            End Select
            ' The next player starts with a fresh roll.
            NewRoll = True
            Turn = Turn + 1
            ' Turn wraps back to 0 after the last player.
            If Turn = NumPlayers Then Turn = 0
            Button1.Text = "Start Turn"
            GameState = RollDice
            LabelRound.Text = "Round " & Round & " - " & Player(Turn).Name & "'s Turn"
            AmountSelected = 0 : TilesSelected = 0
            ClearSelectedTiles()
        Else
            ' After a successful capture, a new roll is forced only when NumRolls is -1; otherwise
            ' the next move keeps the same dice.
            If NumRolls = -1 Then NewRoll = True Else NewRoll = False
        End If

        ' Tiles are removed only while the game is not Stopped. If RemoveTiles returns True, the
        ' round ends.
        If GameState <> Stopped Then
            If RemoveTiles() = True Then
                EndRound()
            Else
                ' In a single-player game, any Turn other than 0 sets AITurn again, so the next
                ' computer player moves without waiting.
                If Turn > 0 And GameType = GameTypes.SinglePlayer Then AITurn = True
            End If
        End If

        ' The sound plays only when control comes back to player 0. Any sound already playing is
        ' stopped first.
        If SoundOn = True And Turn = 0 Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\your_turn.wav", AudioPlayMode.Background)
        End If
    End Sub

End Class
