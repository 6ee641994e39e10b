''' <summary>
''' The kinds of game, numbered as FrmGame.GameType holds them: SoloGame sets 0, a game against the
''' computer 1, a hotseat game 2 and a network game 3.
''' </summary>
Public Enum GameTypes
    SoloRound = 0
    SinglePlayer = 1
    MultiPlayer = 2
    MultiPlayerNetwork = 3
End Enum
