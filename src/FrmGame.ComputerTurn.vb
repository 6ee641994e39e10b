Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Plays one computer turn: rolls if needed, searches for one to three remaining tiles that fit
    ''' the dice, and tries the capture. If no capture happens, the current player loses points and
    ''' the turn passes.
    ''' </summary>
    Public Sub AITiles()

        Dim TilesToCapture As Int32, found As Int32, i As Int32, iii As Int32
        Dim TilesRemaining(88) As String

        TilesToCapture = 0
        found = 0
        iii = 0

        Dim value1 As Int32, value2 As Int32
        value1 = 0 : value2 = 0

        Dim value3 As Int32

        Dim capture1 As Int32, capture2 As Int32
        capture1 = 0 : capture2 = 0

        Dim Tilehold(3) As String
        Dim Tags(3) As Int32
        Dim tiles As Boolean
        Dim tileSkip As Boolean
        tiles = False
        tileSkip = False

        ' At AIDifficulty 100 the range is 12.95 to 16.95 before GetRandomNumber handles the
        ' bounds, so difficulty shifts the bounds only slightly.
        StartTime = GameTime - GetRandomNumber(3 + (10 - (AIDifficulty * 0.0005)), 7 + (10 - (AIDifficulty * 0.0005)), False)

        If NewRoll = True Then
            Dim diceTimes As Int32 = GetRandomNumber(10, 20, False)
            ' Only the last of these diceTimes + 1 throws is kept. Each die is 1 to 6, so the dice
            ' sum is always 2 to 12 after a roll.
            For i = 0 To diceTimes
                ButtonDie1.Text = Int(6 * Rnd() + 1)
                ButtonDie2.Text = Int(6 * Rnd() + 1)
            Next i
        End If

        i = 0
        Tilehold(0) = ""
        Tilehold(1) = ""
        Tilehold(2) = ""

        Tags(0) = -1
        Tags(1) = -1
        Tags(2) = -1

        ' found becomes the index of the first empty entry, which is the tile count if the list is
        ' packed from the front. If no slot in 0 to 87 is empty, found stays 0 and the small-board
        ' branch below is used.
        TilesRemaining = GetAvailableTiles()
        i = 0
        For i = 0 To 87
            If TilesRemaining(i) = "" Then found = i : Exit For
        Next
        AITurnSequence = 3
        ' CInt throws if a die button holds non-numeric text.
        capture1 = CInt(ButtonDie1.Text) + CInt(ButtonDie2.Text)

        ' iii and value1 hold the two single dice, used as fallback divisors.
        iii = ButtonDie1.Text
        value1 = ButtonDie2.Text
        ' Three or more tiles are needed for three distinct draws. Each inner loop redraws until
        ' its index differs from every one drawn before it.
        If found > 2 Then

            value2 = 0
            value3 = 0
            ' Each stage makes at most AIDifficulty + 1 attempts. value3 > AIDifficulty marks a
            ' failed stage and starts the next, looser one. With dice 4 and 2, this first stage
            ' needs three tiles summing to a multiple of 18.
            Do
                Tags(0) = GetRandomNumber(0, found - 1, False)
                Do
                    Tags(1) = GetRandomNumber(0, found - 1, False)
                    Do
                        Tags(2) = GetRandomNumber(0, found - 1, False)
                    Loop While Tags(2) = Tags(1) Or Tags(2) = Tags(0)
                Loop While Tags(1) = Tags(0)
                value3 = value3 + 1
                value2 = TileValueByTag(TilesRemaining(Tags(0))) + TileValueByTag(TilesRemaining(Tags(1))) + TileValueByTag(TilesRemaining(Tags(2)))
            Loop Until value2 Mod (capture1 * 3) = 0 Or value3 > AIDifficulty
            ' Second stage: three tiles summing to a multiple of twice the dice sum.
            If value3 > AIDifficulty Then
                Tags(0) = -1
                Tags(1) = -1
                Tags(2) = -1
                value2 = 0
                value3 = 0
                Do
                    Tags(0) = GetRandomNumber(0, found - 1, False)
                    Do
                        Tags(1) = GetRandomNumber(0, found - 1, False)
                        Do
                            Tags(2) = GetRandomNumber(0, found - 1, False)
                        Loop While Tags(2) = Tags(1) Or Tags(2) = Tags(0)
                    Loop While Tags(1) = Tags(0)
                    value3 = value3 + 1
                    value2 = TileValueByTag(TilesRemaining(Tags(0))) + TileValueByTag(TilesRemaining(Tags(1))) + TileValueByTag(TilesRemaining(Tags(2)))
                Loop Until value2 Mod (capture1 * 2) = 0 Or value3 > AIDifficulty
            End If

            ' Third stage: two tiles, same target as the second stage.
            If value3 > AIDifficulty Then
                Tags(0) = -1
                Tags(1) = -1
                Tags(2) = -1
                value2 = 0
                value3 = 0
                Do
                    Tags(0) = GetRandomNumber(0, found - 1, False)
                    Do
                        Tags(1) = GetRandomNumber(0, found - 1, False)
                    Loop While Tags(1) = Tags(0)
                    value3 = value3 + 1
                    value2 = TileValueByTag(TilesRemaining(Tags(0))) + TileValueByTag(TilesRemaining(Tags(1)))
                Loop Until value2 Mod (capture1 * 2) = 0 Or value3 > AIDifficulty
            End If

            ' Fourth stage: three tiles summing to any multiple of the dice sum.
            If value3 > AIDifficulty Then
                Tags(0) = -1
                Tags(1) = -1
                Tags(2) = -1
                value2 = 0
                value3 = 0
                Do
                    Tags(0) = GetRandomNumber(0, found - 1, False)
                    Do
                        Tags(1) = GetRandomNumber(0, found - 1, False)
                        Do
                            Tags(2) = GetRandomNumber(0, found - 1, False)
                        Loop While Tags(2) = Tags(1) Or Tags(2) = Tags(0)
                    Loop While Tags(1) = Tags(0)
                    value3 = value3 + 1
                    value2 = TileValueByTag(TilesRemaining(Tags(0))) + TileValueByTag(TilesRemaining(Tags(1))) + TileValueByTag(TilesRemaining(Tags(2)))
                Loop Until value2 Mod capture1 = 0 Or value3 > AIDifficulty
            End If

            If value3 > AIDifficulty Then
                Tags(0) = -1
                Tags(1) = -1
                Tags(2) = -1
                value2 = 0
                value3 = 0
                ' Try the larger die first. Equal dice give the same divisor either way.
                If iii > value1 Then capture2 = iii Else capture2 = value1
                Do
                    Tags(0) = GetRandomNumber(0, found - 1, False)
                    Do
                        Tags(1) = GetRandomNumber(0, found - 1, False)
                        Do
                            Tags(2) = GetRandomNumber(0, found - 1, False)
                        Loop While Tags(2) = Tags(1) Or Tags(2) = Tags(0)
                    Loop While Tags(1) = Tags(0)
                    value3 = value3 + 1
                    value2 = TileValueByTag(TilesRemaining(Tags(0))) + TileValueByTag(TilesRemaining(Tags(1))) + TileValueByTag(TilesRemaining(Tags(2)))
                Loop Until value2 Mod capture2 = 0 Or value3 > AIDifficulty

                If value3 > AIDifficulty Then
                    Tags(0) = -1
                    Tags(1) = -1
                    Tags(2) = -1
                    value2 = 0
                    value3 = 0
                    ' Retry with the other die. With doubles, this repeats the same divisor.
                    If capture2 = iii Then capture2 = value1 Else capture2 = iii
                    Do
                        Tags(0) = GetRandomNumber(0, found - 1, False)
                        Do
                            Tags(1) = GetRandomNumber(0, found - 1, False)
                            Do
                                Tags(2) = GetRandomNumber(0, found - 1, False)
                            Loop While Tags(2) = Tags(1) Or Tags(2) = Tags(0)
                        Loop While Tags(1) = Tags(0)
                        value3 = value3 + 1
                        value2 = TileValueByTag(TilesRemaining(Tags(0))) + TileValueByTag(TilesRemaining(Tags(1))) + TileValueByTag(TilesRemaining(Tags(2)))
                    Loop Until value2 Mod capture2 = 0 Or value3 > AIDifficulty
                End If
            End If

            ' Then two tiles against the dice sum, then against each single die.
            If value3 > AIDifficulty Then
                Tags(0) = -1
                Tags(1) = -1
                Tags(2) = -1
                value2 = 0
                value3 = 0
                Do
                    Tags(0) = GetRandomNumber(0, found - 1, False)
                    Do
                        Tags(1) = GetRandomNumber(0, found - 1, False)
                    Loop While Tags(1) = Tags(0)
                    value3 = value3 + 1
                    value2 = TileValueByTag(TilesRemaining(Tags(0))) + TileValueByTag(TilesRemaining(Tags(1)))
                Loop Until value2 Mod capture1 = 0 Or value3 > AIDifficulty
            End If

            If value3 > AIDifficulty Then
                Tags(0) = -1
                Tags(1) = -1
                Tags(2) = -1
                value2 = 0
                value3 = 0
                If iii > value1 Then capture2 = iii Else capture2 = value1
                Do
                    Tags(0) = GetRandomNumber(0, found - 1, False)
                    Do
                        Tags(1) = GetRandomNumber(0, found - 1, False)
                    Loop While Tags(1) = Tags(0)
                    value3 = value3 + 1
                    value2 = TileValueByTag(TilesRemaining(Tags(0))) + TileValueByTag(TilesRemaining(Tags(1)))
                Loop Until value2 Mod capture2 = 0 Or value3 > AIDifficulty
                If value3 > AIDifficulty Then
                    Tags(0) = -1
                    Tags(1) = -1
                    Tags(2) = -1
                    value2 = 0
                    value3 = 0
                    If capture2 = iii Then capture2 = value1 Else capture2 = iii
                    Do
                        Tags(0) = GetRandomNumber(0, found - 1, False)
                        Do
                            Tags(1) = GetRandomNumber(0, found - 1, False)
                        Loop While Tags(1) = Tags(0)
                        value3 = value3 + 1
                        value2 = TileValueByTag(TilesRemaining(Tags(0))) + TileValueByTag(TilesRemaining(Tags(1)))
                    Loop Until value2 Mod capture2 = 0 Or value3 > AIDifficulty
                    If value3 > AIDifficulty Then
                        Tags(0) = -1
                        Tags(1) = -1
                        Tags(2) = -1
                        value2 = 0
                        value3 = 0
                        ' Last resort: one tile divisible by the dice sum or by either die.
                        Do
                            Tags(0) = GetRandomNumber(0, found - 1, False)
                            value3 = value3 + 1
                            value2 = TileValueByTag(TilesRemaining(Tags(0)))
                        Loop Until value2 Mod capture1 = 0 Or value2 Mod iii = 0 Or value2 Mod value1 = 0 Or value3 > AIDifficulty
                        If value3 > AIDifficulty Then
                            Tags(0) = -1
                            Tags(1) = -1
                            Tags(2) = -1
                            tiles = False
                        Else
                            tiles = True
                        End If
                    Else
                        tiles = True
                    End If
                Else
                    tiles = True
                End If
            Else
                tiles = True
            End If
        Else
            ' With fewer than three tiles, there is no random search. Two tiles are tested
            ' together, and otherwise only index 0 is tested.
            Tags(0) = 0
            Tags(1) = -1
            Tags(2) = -1

            If found = 2 Then
                Tags(1) = 1
                value2 = TileValueByTag(TilesRemaining(Tags(0))) + TileValueByTag(TilesRemaining(Tags(1)))
                If value2 Mod capture1 = 0 Or value2 Mod iii = 0 Or value2 Mod value1 = 0 Then
                    tiles = True
                End If
            Else
                value2 = TileValueByTag(TilesRemaining(Tags(0)))
                If value2 Mod capture1 = 0 Or value2 Mod iii = 0 Or value2 Mod value1 = 0 Then
                    tiles = True
                End If
            End If
        End If

        ' Tags hold indices into TilesRemaining, and -1 marks an unused slot. The counters are
        ' zeroed before ChooseTile builds the selection. A rejected capture is penalised the same
        ' as finding no tiles.
        If tiles = True Then

            AmountSelected = 0 : TilesSelected = 0
            ChooseTile(TilesRemaining(Tags(0)))
            If Tags(1) > -1 Then ChooseTile(TilesRemaining(Tags(1)))
            If Tags(2) > -1 Then ChooseTile(TilesRemaining(Tags(2)))
            If TryCapture(True) = False Then tileSkip = True
            ClearSelectedTiles()
        Else
            tileSkip = True
        End If


        'skip tiles
        If tileSkip = True Then
            capture1 = CInt(ButtonDie1.Text) + CInt(ButtonDie2.Text)
            ' The single-line If makes both the increment and the multiply conditional. For
            ' example, dice 5 + 3 with NumRolls 1 gives NumRolls 2 and a penalty of 16. With
            ' NumRolls -1 the penalty is just the dice sum, 8.
            If NumRolls > -1 Then NumRolls = NumRolls + 1 : capture1 = capture1 * NumRolls
            Player(Turn).Score = Player(Turn).Score - capture1
            ' 0 - capture1 shows the penalty as a negative number.
            If NetworkGameActive = False Then TextBoxMsg.AppendText(Player(Turn).Name & ": skipped turn, " & 0 - capture1 & " points" & Chr(13) & Chr(10))
            ' Labels exist only for seats 0 to 7. For any other Turn, the score changes but
            ' nothing is shown.
            Select Case Turn
                Case 0
                    LabelScore0.Text = Player(Turn).Score
                    LabelPlayer0.Tag = "skipped turn, " & 0 - capture1 & " points"
                Case 1
                    LabelScore1.Text = Player(Turn).Score
                    LabelPlayer1.Tag = "skipped turn, " & 0 - capture1 & " points"
                Case 2
                    LabelScore2.Text = Player(Turn).Score
                    LabelPlayer2.Tag = "skipped turn, " & 0 - capture1 & " points"
                Case 3
                    LabelScore3.Text = Player(Turn).Score
                    LabelPlayer3.Tag = "skipped turn, " & 0 - capture1 & " points"
                Case 4
                    LabelScore4.Text = Player(Turn).Score
                    LabelPlayer4.Tag = "skipped turn, " & 0 - capture1 & " points"
                Case 5
                    LabelScore5.Text = Player(Turn).Score
                    LabelPlayer5.Tag = "skipped turn, " & 0 - capture1 & " points"
                Case 6
                    LabelScore6.Text = Player(Turn).Score
                    LabelPlayer6.Tag = "skipped turn, " & 0 - capture1 & " points"
                Case 7
                    LabelScore7.Text = Player(Turn).Score
                    LabelPlayer7.Tag = "skipped turn, " & 0 - capture1 & " points"
            End Select
            NewRoll = True
            Turn = Turn + 1
            If Turn = NumPlayers Then Turn = 0
            Button1.Text = "Start Turn"
            GameState = RollDice
            ' Turn has already advanced, so the label names the next player.
            LabelRound.Text = "Round " & Round & " - " & Player(Turn).Name & "'s Turn"
            AmountSelected = 0 : TilesSelected = 0
            ClearSelectedTiles()
        Else
            ' After a capture, the same dice stay for the next call unless NumRolls is -1.
            If NumRolls = -1 Then NewRoll = True Else NewRoll = False
        End If

        ' RemoveTiles runs after a skip as well as after a capture. A True result ends the round
        ' before any further AI turn is flagged.
        If GameState <> Stopped Then
            If RemoveTiles() = True Then
                EndRound()
            Else
                ' Only seats above 0 are flagged for another AI turn. Seat 0 is the seat that gets
                ' the your-turn sound below.
                If Turn > 0 And GameType = GameTypes.SinglePlayer Then AITurn = True
            End If
        End If

        If SoundOn = True And Turn = 0 Then
            ' Stop cuts off any sound still playing so the cue starts cleanly. Background mode
            ' returns without waiting for playback.
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\your_turn.wav", AudioPlayMode.Background)
        End If
    End Sub

End Class
