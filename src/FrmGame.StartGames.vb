' Saves the ten-entry high-score table and sets up form state for three kinds of game: solo,
' single-player and multiplayer. SaveHighScores writes configme.HI both to a text file beside the
' executable and to per-slot application settings. The three game starters share one sequence on
' the form's fields. They set GameType, the player and round counts and the roll mode, then sound
' and the player slots, then call InitializeBoard. They then set GameState to Waiting, adjust the
' UI and finish with NewGame(True), so a change to one starter usually needs the same change in
' the other two.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    Public Sub SaveHighScores()
        Try

            ' The file is pyramid.hs in the application directory and is overwritten each call;
            ' any exception from opening or writing is swallowed, so a failed file write still
            ' lets the settings copy below run.
            Using Writer As New IO.StreamWriter(My.Application.Info.DirectoryPath & "\pyramid.hs")

                Dim Place As Integer = 0
                ' Indices 0 to 9 are read unconditionally, so configme.HI must hold at least ten
                ' entries or an exception is thrown and silently caught, leaving a partly written
                ' file.
                For Place = 0 To 9
                    ' Each line is Score, Name, Day and Time joined by ",~ "; for example Score
                    ' 120 and Name "X" begin the line as "120,~ X,~ " followed by Day, ",~ " and
                    ' Time.
                    Writer.WriteLine(configme.HI(Place).Score & ",~ " & configme.HI(Place).Name & _
                        ",~ " & configme.HI(Place).Day & ",~ " & configme.HI(Place).Time)
                Next
                Writer.Close()

            End Using
        Catch ex As Exception
        End Try

        ' The same table is mirrored into settings by fixed mapping, HI(0) to the properties
        ' ending in 1 through HI(9) to those ending in 10; adding a slot needs both a new HI entry
        ' and four new settings properties.
        My.Settings.HiName1 = configme.HI(0).Name
        My.Settings.HiScore1 = configme.HI(0).Score
        My.Settings.HiTime1 = configme.HI(0).Time
        My.Settings.HiDate1 = configme.HI(0).Day

        My.Settings.HiName2 = configme.HI(1).Name
        My.Settings.HiScore2 = configme.HI(1).Score
        My.Settings.HiTime2 = configme.HI(1).Time
        My.Settings.HiDate2 = configme.HI(1).Day

        My.Settings.HiName3 = configme.HI(2).Name
        My.Settings.HiScore3 = configme.HI(2).Score
        My.Settings.HiTime3 = configme.HI(2).Time
        My.Settings.HiDate3 = configme.HI(2).Day

        My.Settings.HiName4 = configme.HI(3).Name
        My.Settings.HiScore4 = configme.HI(3).Score
        My.Settings.HiTime4 = configme.HI(3).Time
        My.Settings.HiDate4 = configme.HI(3).Day

        My.Settings.HiName5 = configme.HI(4).Name
        My.Settings.HiScore5 = configme.HI(4).Score
        My.Settings.HiTime5 = configme.HI(4).Time
        My.Settings.HiDate5 = configme.HI(4).Day

        My.Settings.HiName6 = configme.HI(5).Name
        My.Settings.HiScore6 = configme.HI(5).Score
        My.Settings.HiTime6 = configme.HI(5).Time
        My.Settings.HiDate6 = configme.HI(5).Day

        My.Settings.HiName7 = configme.HI(6).Name
        My.Settings.HiScore7 = configme.HI(6).Score
        My.Settings.HiTime7 = configme.HI(6).Time
        My.Settings.HiDate7 = configme.HI(6).Day

        My.Settings.HiName8 = configme.HI(7).Name
        My.Settings.HiScore8 = configme.HI(7).Score
        My.Settings.HiTime8 = configme.HI(7).Time
        My.Settings.HiDate8 = configme.HI(7).Day

        My.Settings.HiName9 = configme.HI(8).Name
        My.Settings.HiScore9 = configme.HI(8).Score
        My.Settings.HiTime9 = configme.HI(8).Time
        My.Settings.HiDate9 = configme.HI(8).Day

        My.Settings.HiName10 = configme.HI(9).Name
        My.Settings.HiScore10 = configme.HI(9).Score
        My.Settings.HiTime10 = configme.HI(9).Time
        My.Settings.HiDate10 = configme.HI(9).Day

        ' Without this call the assignments above only change the in-memory settings and are not
        ' persisted.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Solo mode fixes NumPlayers at 1 and ignores Options.Players, so only Player(0) is reset
    ''' here; other slots keep whatever values they held before.
    ''' </summary>
    Public Sub SoloGame(ByVal Options As GOptions)
        GameType = GameTypes.SoloRound

        NumPlayers = 1
        NumRounds = Options.Rounds

        ' Challenge mode starts NumRolls at 0, otherwise at -1; NewRoll is set True in both
        ' branches.
        If Options.Challenge Then
            NumRolls = 0
            NewRoll = True
        Else
            NumRolls = -1
            NewRoll = True
        End If

        SoundOn = Options.Sound
        ' The sound button image mirrors Options.Sound so the toggle shows the current state from
        ' the first frame.
        If SoundOn Then : ButtonSound.BackgroundImage = My.Resources.sndOn
        Else : ButtonSound.BackgroundImage = My.Resources.sndOff : End If

        Player(0).Name = Options.Name1
        Player(0).ID = -1
        Player(0).Ready = True
        Player(0).Score = 0

        ' Board setup runs after the player data is filled and before GameState and the UI refresh
        ' calls that follow.
        InitializeBoard()

        GameState = Waiting
        Label1.Visible = False
        LabelIP.Visible = False
        ButtonNetwork.Text = "Quit Game"
        SizeDialog()
        UpdatePlayers()
        ' The refresh order puts the game state into RollDice before UpdateScore(-1, "") and
        ' before NewGame(True) starts play.
        UpdateGameState(RollDice)
        UpdateScore(-1, "")
        NewGame(True)
    End Sub

    ''' <summary>
    ''' Slots 0 and 1 always get names from Options, so this mode assumes at least two players.
    ''' </summary>
    Public Sub SinglePlayerGame(ByVal Options As GOptions)
        GameType = GameTypes.SinglePlayer
        NumPlayers = Options.Players
        NumRounds = Options.Rounds
        If Options.Challenge Then
            NumRolls = 0
            NewRoll = True
        Else
            NumRolls = -1
            NewRoll = True
        End If

        SoundOn = Options.Sound
        If SoundOn Then : ButtonSound.BackgroundImage = My.Resources.sndOn
        Else : ButtonSound.BackgroundImage = My.Resources.sndOff : End If

        Player(0).Name = Options.Name1
        Player(0).ID = -1
        Player(0).Ready = True
        Player(0).Score = 0

        Player(1).Name = Options.Name2
        Player(1).ID = -1
        Player(1).Ready = True
        Player(1).Score = 0

        ' The If guards only the Name assignment; the ID, Ready and Score lines after it run for
        ' every slot up to index 7, so Player must have at least eight entries even when
        ' Options.Players is 2.
        If NumPlayers > 2 Then Player(2).Name = Options.Name3
        Player(2).ID = -1
        Player(2).Ready = True
        Player(2).Score = 0

        If NumPlayers > 3 Then Player(3).Name = Options.Name4
        Player(3).ID = -1
        Player(3).Ready = True
        Player(3).Score = 0

        If NumPlayers > 4 Then Player(4).Name = Options.Name5
        Player(4).ID = -1
        Player(4).Ready = True
        Player(4).Score = 0

        If NumPlayers > 5 Then Player(5).Name = Options.Name6
        Player(5).ID = -1
        Player(5).Ready = True
        Player(5).Score = 0

        If NumPlayers > 6 Then Player(6).Name = Options.Name7
        Player(6).ID = -1
        Player(6).Ready = True
        Player(6).Score = 0

        If NumPlayers > 7 Then Player(7).Name = Options.Name8
        Player(7).ID = -1
        Player(7).Ready = True
        Player(7).Score = 0

        ' From here on the sequence matches SoloGame, with NumPlayers taken from Options.Players
        ' rather than fixed at 1.
        InitializeBoard()

        GameState = Waiting
        Label1.Visible = False
        LabelIP.Visible = False
        ButtonNetwork.Text = "Quit Game"
        SizeDialog()
        UpdatePlayers()
        UpdateGameState(RollDice)
        UpdateScore(-1, "")
        NewGame(True)
    End Sub

    ''' <summary>
    ''' Same setup as SinglePlayerGame except GameType MultiPlayer. Every player, including network players,
    ''' starts with ID -1 here.
    ''' </summary>
    Public Sub MultiplayerGame(ByVal Options As GOptions)
        GameType = GameTypes.MultiPlayer
        NumPlayers = Options.Players
        NumRounds = Options.Rounds
        If Options.Challenge Then
            NumRolls = 0
            NewRoll = True
        Else
            NumRolls = -1
            NewRoll = True
        End If

        SoundOn = Options.Sound
        If SoundOn Then : ButtonSound.BackgroundImage = My.Resources.sndOn
        Else : ButtonSound.BackgroundImage = My.Resources.sndOff : End If

        Player(0).Name = Options.Name1
        Player(0).ID = -1
        Player(0).Ready = True
        Player(0).Score = 0

        Player(1).Name = Options.Name2
        Player(1).ID = -1
        Player(1).Ready = True
        Player(1).Score = 0

        ' As in SinglePlayerGame, only the name depends on NumPlayers; with 3 players, slots 3 to
        ' 7 keep their old names but are still marked Ready with Score 0.
        If NumPlayers > 2 Then Player(2).Name = Options.Name3
        Player(2).ID = -1
        Player(2).Ready = True
        Player(2).Score = 0

        If NumPlayers > 3 Then Player(3).Name = Options.Name4
        Player(3).ID = -1
        Player(3).Ready = True
        Player(3).Score = 0

        If NumPlayers > 4 Then Player(4).Name = Options.Name5
        Player(4).ID = -1
        Player(4).Ready = True
        Player(4).Score = 0

        If NumPlayers > 5 Then Player(5).Name = Options.Name6
        Player(5).ID = -1
        Player(5).Ready = True
        Player(5).Score = 0

        If NumPlayers > 6 Then Player(6).Name = Options.Name7
        Player(6).ID = -1
        Player(6).Ready = True
        Player(6).Score = 0

        If NumPlayers > 7 Then Player(7).Name = Options.Name8
        Player(7).ID = -1
        Player(7).Ready = True
        Player(7).Score = 0

        InitializeBoard()

        ' The closing sequence matches the other two starters, ending in NewGame(True).
        GameState = Waiting
        Label1.Visible = False
        LabelIP.Visible = False
        ButtonNetwork.Text = "Quit Game"
        SizeDialog()
        UpdatePlayers()
        UpdateGameState(RollDice)
        UpdateScore(-1, "")
        NewGame(True)
    End Sub

End Class
