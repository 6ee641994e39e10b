Imports System.Linq
Imports Pyramid

''' <summary>
''' Playing on the board: a person's turn, challenge rolls, the computer's turns, hot-seat turns and
''' leaving the board.
''' </summary>
Public Class PlayTests

    Private Const SkipQuestion As String = "Are you sure you want to skip your turn?"

    ''' <summary>
    ''' Options as the start screen passes them (one round, level 1, sound off) for a solo game, a
    ''' game against the computer or a hot-seat game.
    ''' </summary>
    Private Shared Function Options(ByVal game As Integer, ByVal challenge As Boolean, ByVal name1 As String, Optional ByVal name2 As String = "") As FrmGame.GOptions
        Dim o As FrmGame.GOptions
        o.Initialize()
        o.SetGO(If(name2 = "", 1, 2), 1, game, 1, challenge, False)
        o.SetNames(name1, name2)
        Return o
    End Function

    Private Shared Function Start(ByVal o As FrmGame.GOptions, Optional ByVal owner As Form = Nothing) As FrmGame
        Dim board As New FrmGame
        board.Show(owner)
        Select Case o.Game
            Case GameTypes.SoloRound : board.SoloGame(o)
            Case GameTypes.SinglePlayer : board.SinglePlayerGame(o)
            Case GameTypes.MultiPlayer : board.MultiplayerGame(o)
        End Select
        If owner Is Nothing Then board.CanClose = True
        Return board
    End Function

    ''' <summary>
    ''' Presses Start Turn unless pressed is False (the roll comes by itself) and waits for the dice.
    ''' </summary>
    Private Shared Function Roll(ByVal board As FrmGame, Optional ByVal press As Boolean = True) As Integer
        If press Then
            Assert.Equal("Start Turn", board.Button1.Text)
            board.Button1.PerformClick()
        End If
        Assert.True(WaitFor(Function() board.GameState = FrmGame.ChooseTiles), "the dice did not roll")
        Dim d1 As Integer = CInt(board.ButtonDie1.Text), d2 As Integer = CInt(board.ButtonDie2.Text)
        Assert.InRange(d1, 1, 6)
        Assert.InRange(d2, 1, 6)
        Return d1 + d2
    End Function

    ''' <summary>
    ''' Presses Skip Turn, answers Yes to its question and returns the points the skip cost.
    ''' </summary>
    Friend Shared Function Skip(ByVal board As FrmGame) As Integer
        Dim asked As New List(Of String)
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                        asked.Add(MessageText(f))
                                        If asked.Last() = SkipQuestion Then f.DialogResult = DialogResult.Yes Else f.Close()
                                    Next
                                End Sub
        Dim turn As Integer = board.Turn
        Dim before As Integer = board.Player(turn).Score
        Assert.Equal("Skip Turn", board.Button1.Text)
        answer.Start()
        Try
            board.Button1.PerformClick()
        Finally
            answer.Dispose()
        End Try
        Assert.Equal({SkipQuestion}, asked)
        Assert.Equal(CStr(board.Player(turn).Score), board.Controls.Find("LabelScore" & turn, True).Single().Text)
        Return before - board.Player(turn).Score
    End Function

    <Fact>
    Public Sub PersonRollsPicksFreeTilesCapturesAndSkips()
        Dim board As FrmGame = Start(Options(GameTypes.SoloRound, False, "Ann"))
        Try
            Roll(board)
            board.Button000.PerformClick()
            Assert.Equal(1, board.Button000.ImageIndex)
            Assert.Equal(board.Button000.Text, board.LabelTileTotal.Text)
            ' 011 lies under 100: the click is taken back.
            board.Button011.PerformClick()
            Assert.Equal(0, board.Button011.ImageIndex)
            Assert.Equal(board.Button000.Text, board.LabelTileTotal.Text)

            ' Both dice at the tile's value: their sum misses, the higher die divides the total.
            Dim value As Integer = CInt(board.Button000.Text)
            board.ButtonDie1.Text = CStr(value)
            board.ButtonDie2.Text = CStr(value)
            Assert.Equal("Capture Tiles", board.Button1.Text)
            ' Time taken costs a point every two seconds.
            Assert.True(WaitFor(Function() board.GameTime - board.StartTime >= 4))
            board.Button1.PerformClick()
            Assert.False(board.Button000.Visible)
            Assert.Equal(value * value - (board.GameTime - board.StartTime) \ 2, board.Player(0).Score)
            Assert.Equal(CStr(board.Player(0).Score), board.LabelScore0.Text)

            Dim dice As Integer = Roll(board)
            Assert.Equal(dice, Skip(board))
            Assert.Equal("Start Turn", board.Button1.Text)
        Finally
            board.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ChallengeDiceRollThemselvesAndSkipsCostMore()
        Dim board As FrmGame = Start(Options(GameTypes.SoloRound, True, "Ann"))
        Try
            ' Each skip raises the count by one: two in a row cost 1x and 2x their dice.
            Assert.Equal(Roll(board, False), Skip(board))
            Dim dice As Integer = Roll(board, False)
            Assert.Equal(dice * 2, Skip(board))
        Finally
            board.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ComputerTakesItsTurnAndHandsItBack()
        Dim board As FrmGame = Start(Options(GameTypes.SinglePlayer, False, "Ann", "Computer One"))
        Try
            ' The first turn is drawn at random and may be the computer's.
            Assert.True(WaitFor(Function() board.Turn = 0 AndAlso Not board.AITurn), "the computer kept the first turn")
            Roll(board)
            Skip(board)
            Assert.Equal(1, board.Turn)
            Dim seen As Integer = board.TextBoxMsg.TextLength
            Assert.True(WaitFor(Function() board.Turn = 0), "the computer did not play")
            Assert.Equal("Start Turn", board.Button1.Text)
            Assert.StartsWith("Computer One: ", board.TextBoxMsg.Text.Substring(seen))
            Assert.Equal(CStr(board.Player(1).Score), board.LabelScore1.Text)
        Finally
            board.Close()
        End Try
    End Sub

    <Fact>
    Public Sub HotSeatTurnPassesBetweenThePeopleSeated()
        Dim board As FrmGame = Start(Options(GameTypes.MultiPlayer, False, "Ann", "Bob"))
        Try
            Dim names() As String = {"Ann", "Bob"}
            Dim first As Integer = board.Turn
            For i As Integer = 1 To 2
                Roll(board)
                Skip(board)
                Assert.Equal((first + i) Mod 2, board.Turn)
                Assert.Equal("Round 1 - " & names(board.Turn) & "'s Turn", board.LabelRound.Text)
            Next
        Finally
            board.Close()
        End Try
    End Sub

    <Fact>
    Public Sub QuitGameOrClosingTheBoardShowsTheStartScreenAgain()
        Using owner As New Form
            owner.Show()
            For Each leave As Action(Of FrmGame) In New Action(Of FrmGame)() {Sub(b As FrmGame) b.ButtonNetwork.PerformClick(), Sub(b As FrmGame) b.Close()}
                owner.Visible = False
                Dim board As FrmGame = Start(Options(GameTypes.SoloRound, False, "Ann"), owner)
                Try
                    Assert.Equal("Quit Game", board.ButtonNetwork.Text)
                    leave(board)
                    Assert.False(board.Visible)
                    Assert.True(owner.Visible)
                Finally
                    board.CanClose = True
                    If Not board.IsDisposed Then board.Close()
                End Try
            Next
        End Using
    End Sub
End Class
