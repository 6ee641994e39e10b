''' <summary>
''' The game board's own rules: the computer's tile choice and the players' hover labels.
''' </summary>
Public Class GameBoardTests

    Private Shared Function NewGame(ByVal players As Integer) As Pyramid.FrmGame
        Dim board As New Pyramid.FrmGame
        Dim options As Pyramid.FrmGame.GOptions
        options.Initialize()
        options.SetGO(players, 1, Pyramid.GameTypes.SinglePlayer, 9)
        options.SetNames("Player One", "Computer One", "Computer Two", "Computer Three")
        board.Show()
        board.SinglePlayerGame(options)
        board.CanClose = True
        Return board
    End Function

    Private Shared Function TilesLeft(ByVal board As Pyramid.FrmGame) As List(Of Button)
        Dim tiles As New List(Of Button)
        For Each c As Control In board.Controls
            If c.Name Like "Button###" AndAlso c.Visible Then tiles.Add(CType(c, Button))
        Next
        Return tiles
    End Function

    <Fact>
    Public Sub ComputerCapturesThreeDistinctTiles()
        Dim board As Pyramid.FrmGame = NewGame(2)
        Try
            ' Four free tiles of 6 with dice 1 and 2: any three distinct tiles make 18, a capture
            ' of three; a tile drawn twice unselects itself and only one tile goes.
            For attempt As Integer = 1 To 12
                For Each tile As Button In TilesLeft(board)
                    tile.Visible = False
                Next
                For Each tile As Button In New Button() {board.Button000, board.Button006, board.Button060, board.Button066}
                    tile.Text = "6"
                    tile.ImageIndex = 0
                    tile.Visible = True
                Next
                board.ButtonDie1.Text = "1"
                board.ButtonDie2.Text = "2"
                board.NewRoll = False
                board.Turn = 1
                board.AITiles()
                Assert.Single(TilesLeft(board))
            Next
        Finally
            board.Close()
        End Try
    End Sub

    <Fact>
    Public Sub HoveringAScoreShowsThatPlayer()
        Dim board As Pyramid.FrmGame = NewGame(4)
        Try
            CallHidden(board.LabelScore3, "OnMouseHover", EventArgs.Empty)
            Assert.StartsWith("Computer Three: ", board.LabelStatus.Text)
        Finally
            board.Close()
        End Try
    End Sub
End Class
