' Rolls two dice and runs the game clock. A die click during RollDice starts TimerTurn, which
' flickers random faces until a per-tick random threshold is passed, then moves GameState to
' ChooseTiles and, in network games, sends the roll. TimerGame advances GameTime while not
' Stopped, shows it as minutes and seconds, and clears the status once HoverWait runs out. It also
' runs the AI on even seconds or restarts TimerTurn when the local player must roll.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    Private Sub ButtonDie1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDie2.Click, ButtonDie1.Click
        'rolls the die
        If GameState = RollDice Then
            ' And binds tighter than Or, so a click rolls on turn 0 of a SinglePlayer game, or at any time
            ' in other game types.
            If Turn = 0 And GameType = GameTypes.SinglePlayer Or GameType <> GameTypes.SinglePlayer Then
                TimerTurn.Enabled = True
                StartTime = GameTime - 1
                If SoundOn Then 'plays sound
                    ' Stopping first cuts off any sound still playing so the roll sound starts at
                    ' once.
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\dice-shake-roll.wav", AudioPlayMode.Background)
                End If
            End If
        End If
    End Sub

    Private Sub TimerTurn_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTurn.Tick
        'timer for die rolls
        If DieChanged < CInt(Int((10 * Rnd()) + 20)) Then
            If NewRoll Then
                ButtonDie1.Text = CInt(Int((6 * Rnd()) + 1)) 'updates die
                ButtonDie2.Text = CInt(Int((6 * Rnd()) + 1)) 'updates die
                DieChanged = DieChanged + 1
                ' Next tick comes after 25 to 39 ms.
                TimerTurn.Interval = CInt(Int((15 * Rnd()) + 25)) 'changes so it doesnt AI guess
            Else
                ' With 21, the roll only ends on a tick whose limit draws 20 or 21.
                DieChanged = 21
            End If
        Else
            ' Reset so the next roll counts from zero.
            DieChanged = 0
            TimerTurn.Enabled = False
            Button1.Text = "Skip Turn"
            GameState = ChooseTiles
            If NetworkGameActive Then
                ' Payload is MyTurn followed by both faces, e.g. "1" & "3" & "5" gives "135".
                MyNetworkGame.SendMessage(951, CStr(MyTurn) & ButtonDie1.Text & ButtonDie2.Text)
            End If
        End If
    End Sub

    Private Sub TimerGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerGame.Tick
        'the game clock
        Dim Seconds As Integer = 0
        Dim Minutes As Integer = 0

        If GameState <> Stopped Then 'not paused
            GameTime = GameTime + 1
            ' A GameTime of 125 shows as 2:05.
            Seconds = GameTime Mod 60
            Minutes = GameTime \ 60
            If Seconds < 10 Then
                LabelGameTime.Text = Minutes & ":0" & Seconds
            Else
                LabelGameTime.Text = Minutes & ":" & Seconds
            End If
            If HoverWait > 0 Then
                HoverWait = HoverWait - 1
            Else
                LabelStatus.Text = ""
            End If
            If AITurn Then 'AI stuff
                ' Every other tick runs the AI.
                If Seconds Mod 2 = 0 Then
                    AITurn = False
                    AITiles()
                End If
            Else
                If GameState = RollDice And Turn = MyTurn And NumRolls > -1 Then
                    TimerTurn.Enabled = True
                    StartTime = GameTime - 1
                End If
            End If
        End If
    End Sub

End Class
