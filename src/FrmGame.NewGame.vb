' Drives the start of a game and the tile-selection display for the game form. NewGame resets the
' shared counters (AmountSelected, TilesSelected, Turn, Round, NumRolls, NewRoll), zeroes the
' scores and picks who starts. Locally it arms the game timer, and on a network game the host
' builds and sends the opening state. ClearSelectedTiles returns every tile button to image 0 and
' zeroes the selection counters. Both routines then call TileTotalCheck, which colours
' LabelTileTotal by whether AmountSelected divides evenly by the dice total or by either die, so
' they must update AmountSelected before calling it.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    Private Sub TileTotalCheck(Optional ByVal reset As Boolean = False)

        Dim Total, Number1, number2, group As Integer
        ' An empty die button counts as zero, so before a roll every divisibility test below is
        ' skipped and the label takes the plain style.
        If ButtonDie1.Text = "" Then
            Number1 = 0
        Else
            Number1 = CInt(ButtonDie1.Text)
        End If
        If ButtonDie2.Text = "" Then
            number2 = 0
        Else
            number2 = CInt(ButtonDie2.Text)
        End If
        Total = Number1 + number2

        ' Puts the larger die in Number1 and flags the swap with group = -1, so the branches below
        ' can still tell which button a matching die came from.
        If number2 > Number1 Then
            group = number2
            number2 = Number1
            Number1 = group
            group = -1
        End If


        ' Checks run from strongest to weakest: reset, then the total, then the larger die, then
        ' the smaller die. Each nonzero test before AndAlso keeps Mod from dividing by zero, and
        ' AmountSelected <> 0 stops an empty selection from counting as a match.
        If reset = True Then
            LabelTileTotal.BackColor = Color.Transparent
            LabelTileTotal.Font = New Font(LabelTileTotal.Font.Name, 12, LabelTileTotal.Font.Style, LabelTileTotal.Font.Unit)
            LabelTileTotal.ForeColor = Color.LightGray
        ElseIf Total <> 0 AndAlso AmountSelected Mod Total = 0 And AmountSelected <> 0 Then
            LabelTileTotal.BackColor = Color.Green
            LabelTileTotal.Font = New Font(LabelTileTotal.Font.Name, 18, LabelTileTotal.Font.Style, LabelTileTotal.Font.Unit)
            LabelTileTotal.ForeColor = Color.Yellow
        ElseIf Number1 <> 0 AndAlso AmountSelected Mod Number1 = 0 And AmountSelected <> 0 Then
            LabelTileTotal.BackColor = Color.Yellow
            LabelTileTotal.Font = New Font(LabelTileTotal.Font.Name, 16, LabelTileTotal.Font.Style, LabelTileTotal.Font.Unit)
            ' Red always marks a match on ButtonDie1 and CornflowerBlue a match on ButtonDie2,
            ' whichever die is larger. With equal dice there is no swap, so this branch shows red.
            If group = -1 Then
                LabelTileTotal.ForeColor = Color.CornflowerBlue
            Else
                LabelTileTotal.ForeColor = Color.Red
            End If
        ElseIf number2 <> 0 AndAlso AmountSelected Mod number2 = 0 And AmountSelected <> 0 Then
            LabelTileTotal.BackColor = Color.Yellow
            LabelTileTotal.Font = New Font(LabelTileTotal.Font.Name, 16, LabelTileTotal.Font.Style, LabelTileTotal.Font.Unit)
            ' Here number2 holds the original ButtonDie1 value when group is -1, so the colours
            ' are the reverse of the branch above.
            If group = -1 Then
                LabelTileTotal.ForeColor = Color.Red
            Else
                LabelTileTotal.ForeColor = Color.CornflowerBlue
            End If
        Else
            LabelTileTotal.BackColor = Color.Transparent
            LabelTileTotal.Font = New Font(LabelTileTotal.Font.Name, 12, LabelTileTotal.Font.Style, LabelTileTotal.Font.Unit)
            LabelTileTotal.ForeColor = Color.LightGray
        End If
    End Sub

    'Used for resseting tile selections and selection variables
    Private Sub ClearSelectedTiles()
        ' The tile buttons fall into blocks by their first digit: 49 in the 0 block, 25 in the 1
        ' block, 9 in the 2 block, 4 in the 3 block and 1 in the 4 block. Image index 0 is the
        ' unselected look.
        Button000.ImageIndex = 0
        Button001.ImageIndex = 0
        Button002.ImageIndex = 0
        Button003.ImageIndex = 0
        Button004.ImageIndex = 0
        Button005.ImageIndex = 0
        Button006.ImageIndex = 0

        Button010.ImageIndex = 0
        Button011.ImageIndex = 0
        Button012.ImageIndex = 0
        Button013.ImageIndex = 0
        Button014.ImageIndex = 0
        Button015.ImageIndex = 0
        Button016.ImageIndex = 0

        Button020.ImageIndex = 0
        Button021.ImageIndex = 0
        Button022.ImageIndex = 0
        Button023.ImageIndex = 0
        Button024.ImageIndex = 0
        Button025.ImageIndex = 0
        Button026.ImageIndex = 0

        Button030.ImageIndex = 0
        Button031.ImageIndex = 0
        Button032.ImageIndex = 0
        Button033.ImageIndex = 0
        Button034.ImageIndex = 0
        Button035.ImageIndex = 0
        Button036.ImageIndex = 0

        Button040.ImageIndex = 0
        Button041.ImageIndex = 0
        Button042.ImageIndex = 0
        Button043.ImageIndex = 0
        Button044.ImageIndex = 0
        Button045.ImageIndex = 0
        Button046.ImageIndex = 0

        Button050.ImageIndex = 0
        Button051.ImageIndex = 0
        Button052.ImageIndex = 0
        Button053.ImageIndex = 0
        Button054.ImageIndex = 0
        Button055.ImageIndex = 0
        Button056.ImageIndex = 0

        Button060.ImageIndex = 0
        Button061.ImageIndex = 0
        Button062.ImageIndex = 0
        Button063.ImageIndex = 0
        Button064.ImageIndex = 0
        Button065.ImageIndex = 0
        Button066.ImageIndex = 0

        Button100.ImageIndex = 0
        Button101.ImageIndex = 0
        Button102.ImageIndex = 0
        Button103.ImageIndex = 0
        Button104.ImageIndex = 0

        Button110.ImageIndex = 0
        Button111.ImageIndex = 0
        Button112.ImageIndex = 0
        Button113.ImageIndex = 0
        Button114.ImageIndex = 0

        Button120.ImageIndex = 0
        Button121.ImageIndex = 0
        Button122.ImageIndex = 0
        Button123.ImageIndex = 0
        Button124.ImageIndex = 0

        Button130.ImageIndex = 0
        Button131.ImageIndex = 0
        Button132.ImageIndex = 0
        Button133.ImageIndex = 0
        Button134.ImageIndex = 0

        Button140.ImageIndex = 0
        Button141.ImageIndex = 0
        Button142.ImageIndex = 0
        Button143.ImageIndex = 0
        Button144.ImageIndex = 0

        Button200.ImageIndex = 0
        Button201.ImageIndex = 0
        Button202.ImageIndex = 0

        Button210.ImageIndex = 0
        Button211.ImageIndex = 0
        Button212.ImageIndex = 0

        Button220.ImageIndex = 0
        Button221.ImageIndex = 0
        Button222.ImageIndex = 0

        Button300.ImageIndex = 0
        Button301.ImageIndex = 0

        Button310.ImageIndex = 0
        Button311.ImageIndex = 0

        Button400.ImageIndex = 0

        ' With AmountSelected at 0, the TileTotalCheck call below always falls through to the
        ' plain grey 12pt style.
        AmountSelected = 0
        TilesSelected = 0
        LabelTileTotal.Text = 0
        TileTotalCheck()

    End Sub

    'ResetBoard is for whether we want to reinitialize the board so it gives us a new board with tiles turned all around
    Public Sub NewGame(Optional ByVal ResetBoard As Boolean = True)
        Dim counter As Integer
        ' Passing False keeps the current board layout and resets only the counters, scores and
        ' turn.
        If ResetBoard = True Then InitializeBoard()

        ' The start sound plays only in a local game.
        If SoundOn = True And NetworkGameActive = False Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\" + "sound\start_game.wav", AudioPlayMode.Background)
        End If
        AmountSelected = 0
        TilesSelected = 0
        DieChanged = 0
        Turn = 0
        Round = 1
        ' A NumRolls of -1 is kept as is, and the network message below sends it as the literal
        ' "-1".
        If NumRolls <> -1 Then NumRolls = 0
        NewRoll = True

        ' All eight player slots are zeroed, whatever NumPlayers is.
        For counter = 0 To 7
            Player(counter).Score = 0
        Next


        LabelTileTotal.Text = 0
        ' The reset flag forces the plain label style without reading the dice.
        TileTotalCheck(True)


        ' Players below NumPlayers show "0" and the unused slots are blanked. A NumPlayers outside
        ' 1 to 8 matches no case and leaves the labels unchanged.
        Select Case NumPlayers - 1
            Case 0
                LabelScore0.Text = 0
                LabelScore1.Text = ""
                LabelScore2.Text = ""
                LabelScore3.Text = ""
                LabelScore4.Text = ""
                LabelScore5.Text = ""
                LabelScore6.Text = ""
                LabelScore7.Text = ""
            Case 1
                LabelScore0.Text = 0
                LabelScore1.Text = 0
                LabelScore2.Text = ""
                LabelScore3.Text = ""
                LabelScore4.Text = ""
                LabelScore5.Text = ""
                LabelScore6.Text = ""
                LabelScore7.Text = ""
            Case 2
                LabelScore0.Text = 0
                LabelScore1.Text = 0
                LabelScore2.Text = 0
                LabelScore3.Text = ""
                LabelScore4.Text = ""
                LabelScore5.Text = ""
                LabelScore6.Text = ""
                LabelScore7.Text = ""
            Case 3
                LabelScore0.Text = 0
                LabelScore1.Text = 0
                LabelScore2.Text = 0
                LabelScore3.Text = 0
                LabelScore4.Text = ""
                LabelScore5.Text = ""
                LabelScore6.Text = ""
                LabelScore7.Text = ""
            Case 4
                LabelScore0.Text = 0
                LabelScore1.Text = 0
                LabelScore2.Text = 0
                LabelScore3.Text = 0
                LabelScore4.Text = 0
                LabelScore5.Text = ""
                LabelScore6.Text = ""
                LabelScore7.Text = ""
            Case 5
                LabelScore0.Text = 0
                LabelScore1.Text = 0
                LabelScore2.Text = 0
                LabelScore3.Text = 0
                LabelScore4.Text = 0
                LabelScore5.Text = 0
                LabelScore6.Text = ""
                LabelScore7.Text = ""
            Case 6
                LabelScore0.Text = 0
                LabelScore1.Text = 0
                LabelScore2.Text = 0
                LabelScore3.Text = 0
                LabelScore4.Text = 0
                LabelScore5.Text = 0
                LabelScore6.Text = 0
                LabelScore7.Text = ""
            Case 7
                LabelScore0.Text = 0
                LabelScore1.Text = 0
                LabelScore2.Text = 0
                LabelScore3.Text = 0
                LabelScore4.Text = 0
                LabelScore5.Text = 0
                LabelScore6.Text = 0
                LabelScore7.Text = 0
        End Select

        If NetworkGameActive = False Then
            ' With a single player Turn stays 0 from the reset above. Otherwise GetRandomNumber
            ' picks the first player from the range 0 to NumPlayers - 1.
            If NumPlayers > 1 Then 'if there are more then one playeer
                Turn = GetRandomNumber(0, NumPlayers - 1, False)
                Select Case GameType
                    Case GameTypes.SinglePlayer
                        ' In single-player mode the human is seat 0, so the AI sequence counters
                        ' start fresh here.
                        MyTurn = 0
                        AITurnSequence = 0 'Start AIs turn
                        AIWait = 0
                        AIDifficulty = My.Settings.AI * 3000 'multiplied by 3000 (3 seconds) * diffiiculty level
                    Case GameTypes.MultiPlayerNetwork
                        'nothing different
                    Case Else
                        MyTurn = 0
                End Select
            End If
            ' From here on the game is driven by TimerGame, with GameState set to RollDice.
            GameTime = 1
            TimerGame.Enabled = True
            GameState = RollDice
            LabelRound.Text = "Round 1 - " + Player(Turn).Name + "'s Turn"
            Button1.Text = "Start Turn"
            ' In single-player mode any seat other than 0 is played by the AI, so a random start
            ' on such a seat hands control to the AI at once.
            If Turn > 0 And GameType = GameTypes.SinglePlayer Then AITurn = True
        Else 'Network game active
            Dim SendMessage As String = "", lenSendMessage As Integer = 0, StrMessage As String = ""
            GameTime = 1
            If Hosting = True Then
                ' Only the host chooses the first player. If the chosen seat is not Ready, it
                ' steps forward and wraps past NumPlayers - 1 back to 0 until it reaches a Ready
                ' seat.
                Turn = GetRandomNumber(0, NumPlayers - 1, False)
                If Player(Turn).Ready = False Then
                    Do
                        Turn = Turn + 1
                        If Turn = NumPlayers Then Turn = 0
                    Loop Until Player(Turn).Ready = True
                End If
                GameState = RollDice
                LabelRound.Text = "Round 1 - " + Player(Turn).Name + "'s Turn"
                Button1.Text = "Start Turn"
                ' The host waits unless the chosen seat is its own.
                If Turn <> MyTurn Then
                    GameState = Waiting
                    Button1.Text = "Waiting"
                End If
                SendMessage = ""
                lenSendMessage = 0
                StrMessage = ""
                ' Message 950 is laid out as: the turn digit, T or F for NewRoll, two characters
                ' for NumRolls, three digits giving the score text length, then the score text
                ' itself. NewRoll was set True above, so here the flag is always T.
                SendMessage = FormatScores()
                lenSendMessage = Len(SendMessage)
                StrMessage = CStr(Turn)
                If NewRoll = False Then
                    StrMessage = StrMessage + "F"
                Else
                    StrMessage = StrMessage + "T"
                End If
                If NumRolls = -1 Then
                    StrMessage = StrMessage + "-1"
                ElseIf NumRolls < 10 Then
                    StrMessage = StrMessage + "0" + CStr(NumRolls)
                Else
                    StrMessage = StrMessage + CStr(NumRolls)
                End If
                ' Example: Turn 2, NumRolls 0 and a 23-character score string produce "2T00023"
                ' followed by that string.
                If lenSendMessage < 10 Then
                    StrMessage = StrMessage + "00" + CStr(lenSendMessage)
                ElseIf lenSendMessage < 100 Then
                    StrMessage = StrMessage + "0" + CStr(lenSendMessage)
                Else
                    StrMessage = StrMessage + CStr(lenSendMessage)
                End If
                StrMessage = StrMessage + SendMessage
                MyNetworkGame.SendMessage(950, StrMessage)
            Else
                ' A non-host client does not pick a turn. It sets itself to Waiting and leaves the
                ' choice to the host.
                UpdateGameState(Waiting)
                GameState = Waiting
                Button1.Text = "Waiting"
            End If
        End If
    End Sub

End Class
