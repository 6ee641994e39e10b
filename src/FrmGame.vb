<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button013 As System.Windows.Forms.Button
    Friend WithEvents Button023 As System.Windows.Forms.Button
    Friend WithEvents Button033 As System.Windows.Forms.Button
    Friend WithEvents Button043 As System.Windows.Forms.Button
    Friend WithEvents Button053 As System.Windows.Forms.Button
    Friend WithEvents Button063 As System.Windows.Forms.Button
    Friend WithEvents Button002 As System.Windows.Forms.Button
    Friend WithEvents Button012 As System.Windows.Forms.Button
    Friend WithEvents Button022 As System.Windows.Forms.Button
    Friend WithEvents Button032 As System.Windows.Forms.Button
    Friend WithEvents Button042 As System.Windows.Forms.Button
    Friend WithEvents Button052 As System.Windows.Forms.Button
    Friend WithEvents Button062 As System.Windows.Forms.Button
    Friend WithEvents Button001 As System.Windows.Forms.Button
    Friend WithEvents Button011 As System.Windows.Forms.Button
    Friend WithEvents Button021 As System.Windows.Forms.Button
    Friend WithEvents Button031 As System.Windows.Forms.Button
    Friend WithEvents Button041 As System.Windows.Forms.Button
    Friend WithEvents Button051 As System.Windows.Forms.Button
    Friend WithEvents Button061 As System.Windows.Forms.Button
    Friend WithEvents Button000 As System.Windows.Forms.Button
    Friend WithEvents Button010 As System.Windows.Forms.Button
    Friend WithEvents Button020 As System.Windows.Forms.Button
    Friend WithEvents Button030 As System.Windows.Forms.Button
    Friend WithEvents Button040 As System.Windows.Forms.Button
    Friend WithEvents Button050 As System.Windows.Forms.Button
    Friend WithEvents Button060 As System.Windows.Forms.Button
    Friend WithEvents TimerTurn As System.Windows.Forms.Timer
    Friend WithEvents ButtonSound As System.Windows.Forms.Button
    Friend WithEvents TextBoxMsg As System.Windows.Forms.TextBox

    Public AmountSelected As Integer
    Public TilesSelected As Integer
    Public TileTags As String
    Public DieChanged As Integer
    Public NewRoll As Boolean
    Public NumRolls As Integer
    Public SoundOn As Boolean = False
    Public CanClose As Boolean = False
    Public NetworkGameActive As Boolean = False
    Public Hosting As Boolean = False
    Public DisconnectFromNetwork As Boolean = False
    Public WaitToKillServer As Integer = -1
    Public ActivePlayers As Integer = 0   ' For Server, this is the number of Players in the network session.
    ' Each Client will set this number to the number of active players, according to
    ' the message sent from the Server.
    Public NumPlayers As Integer = 0    ' Active players     
    Public NumRounds As Integer = 1
    'Game states
    Public Const Stopped As Integer = 0
    ''' <summary>
    ''' The state numbers are not in play order, since SettingUp and Waiting take 6 and 7 after
    ''' EndGame. GameState is compared against these constants, so every value must stay distinct.
    ''' Stopped (0) is the value GameState starts with.
    ''' </summary>
    Public Const SettingUp As Integer = 6
    Public Const Waiting As Integer = 7
    Public Const RollDice As Integer = 1        'Shake dice and display totals
    Public Const ChooseTiles As Integer = 2     'Select which tiles to capture
    Public Const CaptureTiles As Integer = 3    'Capture tiles from selection
    Public Const SkipTurn As Integer = 4        'Player passes on turn
    Public Const EndGame As Integer = 5         'The game has ended
    Public Turn As Integer = 0      'Active player
    Public MyTurn As Integer = 0    'This players turn number
    Public GameState As Integer = Stopped   'And holds the current game state type             
    Public GameType As Integer = 0  'a GameTypes value
    Public EndOfGame As Boolean = False
    ''' <summary>
    ''' -1 lies outside the Player indices 0 to 8, so it can never be mistaken for a real player.
    ''' </summary>
    Public WinnerOfGame As Integer = -1
    Public SentInfoAtEndOfGame As Boolean = False
    Public StartTime As Integer
    Public StopTime As Integer
    Public UpdateTime As Integer = 0
    ''' <summary>
    ''' Round starts at 1, like NumRounds, so rounds are counted from one rather than zero.
    ''' </summary>
    Public Round As Integer = 1
    Public GameTime As Integer
    Public TimeHalf As Boolean = False
    Public AITurn As Boolean = False
    Public AITurnSequence As Integer = 0
    Public AIWait As Integer = 0
    Public AIDifficulty As Integer = 100
    Public HoverWait As Integer = 0
    Public NetworkStarted As Boolean = False
    Public MyIP As System.Net.IPAddress
    Public RouterIP As System.Net.IPAddress
    Public MyPCName As String
    ''' <summary>
    ''' Player(8) gives upper bound 8, so the array has nine slots, indices 0 to 8. The player and
    ''' score labels only cover indices 0 to 7.
    ''' </summary>
    Public Player(8) As Players

    ''' <summary>
    ''' InitializeComponent must run before anything else touches a control. Until then every
    ''' WithEvents control field is Nothing and its Handles methods are not attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer adds no container-owned components, so this
        ' check avoids a null reference. It also skips the call on the finalizer path, where
        ' disposing is False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs whether or not components existed, so the form and its child controls are
        ' always released. Removing it or moving it inside the If would leave those resources
        ' held.
        MyBase.Dispose(disposing)
    End Sub

End Class
