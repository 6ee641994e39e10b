' Decides whether the tiles the current player has selected can be captured with the current dice.
' If they can, it scores them, logs the score breakdown, and then either leaves the turn with the
' player or passes it on. TryCapture reads the shared counters TilesSelected and AmountSelected,
' the two die buttons and the StartTime and GameTime timers, and writes Player(Turn).Score, the
' per-seat labels, GameState and Turn. It tries the dice sum first, then the larger die, then the
' smaller die, and the first one that evenly divides the selected total becomes the Divisor. After
' a capture it calls RemoveTiles, and only a False result resets the tile total through
' TileTotalCheck, advances Turn and sets GameState to RollDice, while a failed attempt sets
' GameState to ChooseTiles and returns False.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True after a capture and False when the selection is rejected. AI_Turn only silences
    ''' the sounds; the too-many-tiles message box is shown on AI turns as well.
    ''' </summary>
    Private Function TryCapture(Optional ByVal AI_Turn As Boolean = False) As Boolean

        'this function looks at all the currently selected tiles and tries to
        'capture for the current player, then return true. If the capture fails,
        'it returns false.

        Dim Divisor As Integer = 0 'the dice sum, or the single die that divides the tile total

        ' A count above 3 is rejected before the dice are read, so no score, timer, counter or
        ' turn changes, and TilesSelected and AmountSelected are left as they were.
        If TilesSelected > 3 Then

            'only 3 tiles allowed!
            MessageBox.Show("Too many tiles selected! Only 3 allowed per turn. Try again.", "Pyramid", MessageBoxButtons.OK)
            ' The game goes back to ChooseTiles rather than passing the turn, so the same player
            ' is still choosing tiles.
            GameState = ChooseTiles
            If SoundOn And AI_Turn = False Then
                ' Stop is called before every Play in this method, so a clip that is still playing
                ' ends before the new one starts.
                My.Computer.Audio.Stop()
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\incorrect.wav", AudioPlayMode.Background)
            End If
            Return False

        Else

            ' The dice are read from the button captions, so both must hold integer text or CInt
            ' throws. With dice 3 and 4 the first Divisor tried is 7.
            Divisor = CInt(ButtonDie1.Text) + CInt(ButtonDie2.Text)

            ' When both dice are positive the sum is larger than either die, so trying it first
            ' gives the largest Divisor, and the largest Divisor * AmountSelected, that can
            ' succeed. For example, dice 3 and 4 with a selected total of 21 give 21 Mod 7 = 0, a
            ' capture at 7. A total of 0 also passes this test, so it adds only the negative time
            ' term.
            If AmountSelected Mod Divisor = 0 Then
                '*******************************************
                'capture, then stop time and compute the player's score

                StopTime = GameTime
                ' The gain is Divisor times the selected total, minus half the elapsed GameTime
                ' using integer division, which truncates. With 7 x 21 and 11 units elapsed, 147 -
                ' 5 = 142 is added. A slow capture can make the gain negative and lower the score.
                Player(Turn).Score = Player(Turn).Score + Divisor * AmountSelected - ((StopTime - StartTime) \ 2)

                'since the player's score has changed, update the elapsed time in
                'the textbox for score computation (only when NOT in network mode)
                If NetworkGameActive = False Then
                    ' The logged line rebuilds the same arithmetic as text, for example 7 x 21 - 5
                    ' = 142 after the player name, so its numbers match the amount just added to
                    ' the score.
                    TextBoxMsg.AppendText(Player(Turn).Name & ": " & CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2)) & Environment.NewLine)
                Else
                    ' In a network game the same breakdown goes to the chat box instead of the
                    ' message box.
                    TextBoxChatMessages.AppendText(Player(Turn).Name & ": " & CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2)) & Environment.NewLine)
                End If

                ' Each seat from 0 to 7 has its own score label and player label. A Turn outside
                ' that range still changes Player(Turn).Score but updates no label.
                Select Case Turn
                    Case 0
                        LabelScore0.Text = CStr(Player(Turn).Score)
                        ' The Tag holds this capture's breakdown without the player name,
                        ' replacing whatever breakdown that seat's label held before.
                        LabelPlayer0.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                    Case 1
                        LabelScore1.Text = CStr(Player(Turn).Score)
                        LabelPlayer1.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                    Case 2
                        LabelScore2.Text = CStr(Player(Turn).Score)
                        LabelPlayer2.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                    Case 3
                        LabelScore3.Text = CStr(Player(Turn).Score)
                        LabelPlayer3.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                    Case 4
                        LabelScore4.Text = CStr(Player(Turn).Score)
                        LabelPlayer4.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                    Case 5
                        LabelScore5.Text = CStr(Player(Turn).Score)
                        LabelPlayer5.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                    Case 6
                        LabelScore6.Text = CStr(Player(Turn).Score)
                        LabelPlayer6.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                    Case 7
                        LabelScore7.Text = CStr(Player(Turn).Score)
                        LabelPlayer7.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                End Select

                'reset the number of tiles selected to 0
                TilesSelected = 0
                ' Clearing both counters here means the next attempt, whether by this player or
                ' the next one, starts from an empty selection.
                AmountSelected = 0

                If SoundOn And AI_Turn = False Then
                    ' The clip depends on the colour of the tile-total label. Yellow plays the
                    ' green clip, red and cornflower blue play their own clips, and any other
                    ' colour plays the plain correct clip.
                    If LabelTileTotal.ForeColor = Color.Yellow Then
                        If SoundOn Then
                            My.Computer.Audio.Stop()
                            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct-green.wav", AudioPlayMode.Background)
                        End If
                    ElseIf LabelTileTotal.ForeColor = Color.Red Then
                        If SoundOn Then
                            My.Computer.Audio.Stop()
                            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct-red.wav", AudioPlayMode.Background)
                        End If
                    ElseIf LabelTileTotal.ForeColor = Color.CornflowerBlue Then
                        If SoundOn Then
                            My.Computer.Audio.Stop()
                            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct-blue.wav", AudioPlayMode.Background)
                        End If
                    Else
                        If SoundOn Then
                            My.Computer.Audio.Stop()
                            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct.wav", AudioPlayMode.Background)
                        End If
                    End If
                End If

                ' RemoveTiles decides whether play stays with this player. On True nothing below
                ' runs, so Turn, GameState and the round label are unchanged, and the method still
                ' returns True.
                If Not RemoveTiles() Then

                    LabelTileTotal.Text = "0"
                    ' The label is set to 0 before TileTotalCheck(True) is called, so that call
                    ' sees a zero total.
                    TileTotalCheck(True)

                    Turn += 1
                    ' Turn wraps to 0 after the last seat. With NumPlayers 4, Turn 3 becomes 4 and
                    ' then 0.
                    If Turn = NumPlayers Then Turn = 0

                    Button1.Text = "Start Turn"

                    ' Round is only displayed here, not advanced, so the number shown stays the
                    ' same even when Turn wraps to 0.
                    LabelRound.Text = "Round " & CStr(Round) & " - " & Player(Turn).Name & "'s Turn"
                    ' RollDice is set only when the turn passes. ChooseTiles is set only on a
                    ' failed attempt.
                    GameState = RollDice
                End If

            Else
                '*******************************************
                If CInt(ButtonDie2.Text) > CInt(ButtonDie1.Text) Then
                    ' This is the second try, using the larger die alone. With dice 2 and 5 and a
                    ' total of 10, the sum fails because 10 Mod 7 = 3, but 10 Mod 5 = 0, so 5 x 10
                    ' is scored. When the dice are equal, the Else branch takes ButtonDie1.
                    Divisor = CInt(ButtonDie2.Text)
                Else
                    Divisor = CInt(ButtonDie1.Text)
                End If

                If AmountSelected Mod Divisor = 0 Then
                    '*******************************************
                    StopTime = GameTime
                    ' This uses the same formula as the sum case, with the single die as Divisor,
                    ' so the base is smaller than a sum capture of the same total would have
                    ' earned.
                    Player(Turn).Score = Player(Turn).Score + Divisor * AmountSelected - ((StopTime - StartTime) \ 2)

                    'since the player's score has changed, update the elapsed time in
                    'the textbox for score computation (only when NOT in network mode)
                    If NetworkGameActive = False Then
                        ' This is the same breakdown line as in the sum case, so the log shows
                        ' which Divisor was used.
                        TextBoxMsg.AppendText(Player(Turn).Name & ": " & CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2)) & Environment.NewLine)
                    Else
                        TextBoxChatMessages.AppendText(Player(Turn).Name & ": " & CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2)) & Environment.NewLine)
                    End If

                    ' This per-seat label update is the same as in the sum case. The three copies
                    ' must be kept in step when one of them is changed.
                    Select Case Turn
                        Case 0
                            LabelScore0.Text = CStr(Player(Turn).Score)
                            LabelPlayer0.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                        Case 1
                            LabelScore1.Text = CStr(Player(Turn).Score)
                            LabelPlayer1.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                        Case 2
                            LabelScore2.Text = CStr(Player(Turn).Score)
                            LabelPlayer2.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                        Case 3
                            LabelScore3.Text = CStr(Player(Turn).Score)
                            LabelPlayer3.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                        Case 4
                            LabelScore4.Text = CStr(Player(Turn).Score)
                            LabelPlayer4.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                        Case 5
                            LabelScore5.Text = CStr(Player(Turn).Score)
                            LabelPlayer5.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                        Case 6
                            LabelScore6.Text = CStr(Player(Turn).Score)
                            LabelPlayer6.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                        Case 7
                            LabelScore7.Text = CStr(Player(Turn).Score)
                            LabelPlayer7.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                    End Select

                    'reset the number of tiles selected to 0
                    TilesSelected = 0
                    ' The counters are cleared exactly as in the sum case, before the tiles are
                    ' removed and before any turn hand-off.
                    AmountSelected = 0

                    If SoundOn And AI_Turn = False Then
                        ' The colour-to-clip mapping is the same as in the sum case.
                        If LabelTileTotal.ForeColor = Color.Yellow Then
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct-green.wav", AudioPlayMode.Background)
                            End If
                        ElseIf LabelTileTotal.ForeColor = Color.Red Then
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct-red.wav", AudioPlayMode.Background)
                            End If
                        ElseIf LabelTileTotal.ForeColor = Color.CornflowerBlue Then
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct-blue.wav", AudioPlayMode.Background)
                            End If
                        Else
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct.wav", AudioPlayMode.Background)
                            End If
                        End If
                    End If

                    ' This is the same hand-off as the sum case: only a False result from
                    ' RemoveTiles passes the turn and sets RollDice.
                    If Not RemoveTiles() Then

                        LabelTileTotal.Text = "0"
                        TileTotalCheck(True)

                        Turn += 1
                        ' The wrap rule is the same: the seat after NumPlayers - 1 is 0.
                        If Turn = NumPlayers Then Turn = 0

                        Button1.Text = "Start Turn"

                        LabelRound.Text = "Round " & CStr(Round) & " - " & Player(Turn).Name & "'s Turn"
                        ' RollDice is set only on this turn-passing path, as in the other two
                        ' capture branches.
                        GameState = RollDice
                    End If

                Else
                    If CInt(ButtonDie2.Text) > CInt(ButtonDie1.Text) Then
                        ' This is the last try, using the smaller die. Dice 2 and 5 with a total
                        ' of 8 fail on 7 (remainder 1) and on 5 (remainder 3), then pass on 2,
                        ' scoring 2 x 8. When the dice are equal, this repeats the test just made
                        ' with the same die.
                        Divisor = CInt(ButtonDie1.Text)
                    Else
                        Divisor = CInt(ButtonDie2.Text)
                    End If

                    ' If the chosen die's caption is 0, Integer Mod by it throws
                    ' DivideByZeroException. The same applies to the larger die above and to a
                    ' zero sum.
                    If AmountSelected Mod Divisor = 0 Then
                        StopTime = GameTime
                        ' This is the smallest multiplier of the three, so it is the
                        ' lowest-scoring way a given total can be captured.
                        Player(Turn).Score = Player(Turn).Score + Divisor * AmountSelected - ((StopTime - StartTime) \ 2)

                        'since the player's score has changed, update the elapsed time in
                        'the textbox for score computation (only when NOT in network mode)
                        If NetworkGameActive = False Then
                            ' The breakdown here shows the smaller die as the multiplier, which
                            ' tells this capture apart from a sum or larger-die capture in the
                            ' log.
                            TextBoxMsg.AppendText(Player(Turn).Name & ": " & CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2)) & Environment.NewLine)
                        Else
                            TextBoxChatMessages.AppendText(Player(Turn).Name & ": " & CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2)) & Environment.NewLine)
                        End If

                        ' The per-seat update is the same as in the other two branches, and seats
                        ' outside 0 to 7 are again left unlabelled.
                        Select Case Turn
                            Case 0
                                LabelScore0.Text = CStr(Player(Turn).Score)
                                LabelPlayer0.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                            Case 1
                                LabelScore1.Text = CStr(Player(Turn).Score)
                                LabelPlayer1.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                            Case 2
                                LabelScore2.Text = CStr(Player(Turn).Score)
                                LabelPlayer2.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                            Case 3
                                LabelScore3.Text = CStr(Player(Turn).Score)
                                LabelPlayer3.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                            Case 4
                                LabelScore4.Text = CStr(Player(Turn).Score)
                                LabelPlayer4.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                            Case 5
                                LabelScore5.Text = CStr(Player(Turn).Score)
                                LabelPlayer5.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                            Case 6
                                LabelScore6.Text = CStr(Player(Turn).Score)
                                LabelPlayer6.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                            Case 7
                                LabelScore7.Text = CStr(Player(Turn).Score)
                                LabelPlayer7.Tag = CStr(Divisor) & " x " & CStr(AmountSelected) & " - " & CStr((StopTime - StartTime) \ 2) & " = " & CStr((Divisor * AmountSelected) - ((StopTime - StartTime) \ 2))
                        End Select

                        'reset the number of tiles selected to 0
                        TilesSelected = 0
                        ' The counters are cleared as in the other branches.
                        AmountSelected = 0

                        If SoundOn And AI_Turn = False Then
                            ' The colour-to-clip mapping is the same as in the two branches above.
                            If LabelTileTotal.ForeColor = Color.Yellow Then
                                If SoundOn Then
                                    My.Computer.Audio.Stop()
                                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct-green.wav", AudioPlayMode.Background)
                                End If
                            ElseIf LabelTileTotal.ForeColor = Color.Red Then
                                If SoundOn Then
                                    My.Computer.Audio.Stop()
                                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct-red.wav", AudioPlayMode.Background)
                                End If
                            ElseIf LabelTileTotal.ForeColor = Color.CornflowerBlue Then
                                If SoundOn Then
                                    My.Computer.Audio.Stop()
                                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct-blue.wav", AudioPlayMode.Background)
                                End If
                            Else
                                If SoundOn Then
                                    My.Computer.Audio.Stop()
                                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\correct.wav", AudioPlayMode.Background)
                                End If
                            End If
                        End If

                        ' Only a False result from RemoveTiles passes the turn here too; on True
                        ' the same player keeps Turn and the current GameState.
                        If Not RemoveTiles() Then

                            LabelTileTotal.Text = "0"

                            ' As above, the zeroed label comes first, so TileTotalCheck(True) sees
                            ' a zero total.
                            TileTotalCheck(True)

                            Turn += 1
                            ' The wrap to seat 0 is the same as above.
                            If Turn = NumPlayers Then Turn = 0

                            Button1.Text = "Start Turn"

                            ' The label names the player who now holds Turn, that is, the one who
                            ' will roll next.
                            LabelRound.Text = "Round " & CStr(Round) & " - " & Player(Turn).Name & "'s Turn"
                            GameState = RollDice
                        End If

                    Else
                        ' No Divisor fits, so the attempt fails. The selection counters are kept,
                        ' no score changes, and StopTime is not set, because it is only recorded
                        ' on a capture.
                        GameState = ChooseTiles

                        If SoundOn And AI_Turn = False Then
                            My.Computer.Audio.Stop()
                            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\incorrect.wav", AudioPlayMode.Background)
                        End If
                        ' Returning False here and in the too-many-tiles case lets the caller tell
                        ' a rejected selection apart from a capture.
                        Return False
                    End If
                End If
            End If

        End If
        ' This line is reached only after a capture, whether or not RemoveTiles passed the turn.
        Return True

    End Function

End Class
