' Highlights board buttons, cycles the connection-info label, toggles sound, and passes a finished
' game's winner to the online high-score form. It also declares two value types: one holds
' per-player data, and one holds game options with helpers to reset and fill them. The methods
' read form-level state such as SoundOn, NumRolls, GameType, MyTurn, Player and NetworkGameActive
' rather than taking it as arguments. OnlineScores passes the current SoundOn to the score form,
' so the sound toggle also shapes what that form receives.
Imports Microsoft.DirectX.DirectPlay

Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks one board button by setting its ImageIndex to 1, which shows the second image of the
    ''' button's image list. It only ever sets index 1 and never resets any other button, so a
    ''' highlight stays until other code changes it.
    ''' </summary>
    Private Sub SelectTile(ByVal tile As String)
        ' Keys are three-character strings. For first digit 0 the other two digits run 0–6, for 1
        ' they run 0–4, for 2 they run 0–2, for 3 they run 0–1, and for 4 only "400" exists. Any
        ' unlisted key, such as "007" or "500", matches no case and the method returns without
        ' effect.
        Select Case tile
            Case "000"
                Button000.ImageIndex = 1
            Case "001"
                Button001.ImageIndex = 1
            Case "002"
                Button002.ImageIndex = 1
            Case "003"
                Button003.ImageIndex = 1
            Case "004"
                Button004.ImageIndex = 1
            Case "005"
                Button005.ImageIndex = 1
            Case "006"
                Button006.ImageIndex = 1
            Case "010"
                Button010.ImageIndex = 1
            Case "011"
                Button011.ImageIndex = 1
            Case "012"
                Button012.ImageIndex = 1
            Case "013"
                Button013.ImageIndex = 1
            Case "014"
                Button014.ImageIndex = 1
            Case "015"
                Button015.ImageIndex = 1
            Case "016"
                Button016.ImageIndex = 1
            Case "020"
                Button020.ImageIndex = 1
            Case "021"
                Button021.ImageIndex = 1
            Case "022"
                Button022.ImageIndex = 1
            Case "023"
                Button023.ImageIndex = 1
            Case "024"
                Button024.ImageIndex = 1
            Case "025"
                Button025.ImageIndex = 1
            Case "026"
                Button026.ImageIndex = 1
            Case "030"
                Button030.ImageIndex = 1
            Case "031"
                Button031.ImageIndex = 1
            Case "032"
                Button032.ImageIndex = 1
            Case "033"
                Button033.ImageIndex = 1
            Case "034"
                Button034.ImageIndex = 1
            Case "035"
                Button035.ImageIndex = 1
            Case "036"
                Button036.ImageIndex = 1
            Case "040"
                Button040.ImageIndex = 1
            Case "041"
                Button041.ImageIndex = 1
            Case "042"
                Button042.ImageIndex = 1
            Case "043"
                Button043.ImageIndex = 1
            Case "044"
                Button044.ImageIndex = 1
            Case "045"
                Button045.ImageIndex = 1
            Case "046"
                Button046.ImageIndex = 1
            Case "050"
                Button050.ImageIndex = 1
            Case "051"
                Button051.ImageIndex = 1
            Case "052"
                Button052.ImageIndex = 1
            Case "053"
                Button053.ImageIndex = 1
            Case "054"
                Button054.ImageIndex = 1
            Case "055"
                Button055.ImageIndex = 1
            Case "056"
                Button056.ImageIndex = 1
            Case "060"
                Button060.ImageIndex = 1
            Case "061"
                Button061.ImageIndex = 1
            Case "062"
                Button062.ImageIndex = 1
            Case "063"
                Button063.ImageIndex = 1
            Case "064"
                Button064.ImageIndex = 1
            Case "065"
                Button065.ImageIndex = 1
            Case "066"
                Button066.ImageIndex = 1
            Case "100"
                Button100.ImageIndex = 1
            Case "101"
                Button101.ImageIndex = 1
            Case "102"
                Button102.ImageIndex = 1
            Case "103"
                Button103.ImageIndex = 1
            Case "104"
                Button104.ImageIndex = 1
            Case "110"
                Button110.ImageIndex = 1
            Case "111"
                Button111.ImageIndex = 1
            Case "112"
                Button112.ImageIndex = 1
            Case "113"
                Button113.ImageIndex = 1
            Case "114"
                Button114.ImageIndex = 1
            Case "120"
                Button120.ImageIndex = 1
            Case "121"
                Button121.ImageIndex = 1
            Case "122"
                Button122.ImageIndex = 1
            Case "123"
                Button123.ImageIndex = 1
            Case "124"
                Button124.ImageIndex = 1
            Case "130"
                Button130.ImageIndex = 1
            Case "131"
                Button131.ImageIndex = 1
            Case "132"
                Button132.ImageIndex = 1
            Case "133"
                Button133.ImageIndex = 1
            Case "134"
                Button134.ImageIndex = 1
            Case "140"
                Button140.ImageIndex = 1
            Case "141"
                Button141.ImageIndex = 1
            Case "142"
                Button142.ImageIndex = 1
            Case "143"
                Button143.ImageIndex = 1
            Case "144"
                Button144.ImageIndex = 1
            Case "200"
                Button200.ImageIndex = 1
            Case "201"
                Button201.ImageIndex = 1
            Case "202"
                Button202.ImageIndex = 1
            Case "210"
                Button210.ImageIndex = 1
            Case "211"
                Button211.ImageIndex = 1
            Case "212"
                Button212.ImageIndex = 1
            Case "220"
                Button220.ImageIndex = 1
            Case "221"
                Button221.ImageIndex = 1
            Case "222"
                Button222.ImageIndex = 1
            Case "300"
                Button300.ImageIndex = 1
            Case "301"
                Button301.ImageIndex = 1
            Case "310"
                Button310.ImageIndex = 1
            Case "311"
                Button311.ImageIndex = 1
            Case "400"
                Button400.ImageIndex = 1
            Case "555"
        End Select
    End Sub

#Region "DirectPlay Events"
    Private Sub MyNetworkGame_SendError(ByVal e As ResultCode) Handles MyNetworkGame.SendError

    End Sub
#End Region

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Each click moves the label one step through a three-state cycle: IP Address, then Public
        ' IP Address, then Computer Name, then back. The value field shows the matching data each
        ' time. If the label holds any other text, the click changes nothing.
        Select Case Label1.Text
            Case "IP Address:" 'Local IP Address
                Label1.Text = "Public IP Address:"
                LabelIP.Text = RouterIP.ToString
            Case "Public IP Address:"
                Label1.Text = "Computer Name:"
                LabelIP.Text = MyPCName
            Case "Computer Name:"
                Label1.Text = "IP Address:"
                LabelIP.Text = MyIP.ToString
        End Select
    End Sub

    Private Sub ButtonSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSound.Click
        ' Flips the shared SoundOn flag and swaps the button picture to match. The flag and the
        ' icon therefore always change together.
        If SoundOn = True Then
            SoundOn = False
            ButtonSound.BackgroundImage = My.Resources.sndOff
        Else
            SoundOn = True
            ButtonSound.BackgroundImage = My.Resources.sndOn
        End If
    End Sub

    ''' <summary>
    ''' Works out the labels the score form needs from shared game state, then shows that form and
    ''' asks it to check the winner's score. Winner must be a valid index into Player, because
    ''' Player(Winner) is read for the name and score.
    ''' </summary>
    Private Sub OnlineScores(ByVal Winner As Integer, Optional ByVal AlternateHSB As Boolean = False)

        Dim ChallengeGame As String = "Norm"
        Dim GameTypeStr As String = "Solo"
        Dim HighScoreUser As Boolean = False

        ' Any NumRolls of 0 or above marks the game as a challenge. For example, NumRolls = 0
        ' gives "Chall", while NumRolls = -1 keeps "Norm".
        If NumRolls > -1 Then
            ChallengeGame = "Chall"
        End If

        ' HighScoreUser records whether the winner is a person at this machine. Solo and local
        ' multiplayer games always set it. A GameType not listed here keeps "Solo" with
        ' HighScoreUser False.
        Select Case GameType
            Case GameTypes.SoloRound
                GameTypeStr = "Solo"
                HighScoreUser = True
            Case GameTypes.SinglePlayer
                GameTypeStr = "Singl"
                ' In a single-player game only player index 0 counts. For example, Winner = 1
                ' leaves HighScoreUser False even though the score is still sent.
                If Winner = 0 Then
                    HighScoreUser = True
                End If
            Case GameTypes.MultiPlayer
                GameTypeStr = "Multi"
                HighScoreUser = True
            Case GameTypes.MultiPlayerNetwork
                GameTypeStr = "Multi"
                ' In a network game the flag is set only on the machine whose MyTurn equals the
                ' winning index. Every other peer sends the same score with the flag False.
                If Winner = MyTurn Then
                    HighScoreUser = True
                End If
        End Select

        ' Both branches show the scores on frmOnlineHS and follow the same steps.
        If AlternateHSB = True Then
            ' The form is shown before anything is checked. If no score can be sent, it is closed
            ' again right after opening.
            frmOnlineHS.Show()
            ' An active network game goes straight to the score check without looking up the
            ' public address.
            If NetworkGameActive = True Then
                frmOnlineHS.SetupHighScoreForm(True)
                frmOnlineHS.CheckOnlineHighScores(Player(Winner).Name, Player(Winner).Score, GameTime, ChallengeGame, GameTypeStr, SoundOn, HighScoreUser)
            Else
                ' Outside a network game, an empty string from GetPublicIPAddress closes the score
                ' form, so no score check is made.
                If frmStartup.GetPublicIPAddress <> "" Then
                    frmOnlineHS.SetupHighScoreForm(True)
                    frmOnlineHS.CheckOnlineHighScores(Player(Winner).Name, Player(Winner).Score, GameTime, ChallengeGame, GameTypeStr, SoundOn, HighScoreUser)
                Else
                    frmOnlineHS.Close()
                End If
            End If
        Else
            frmOnlineHS.Show()
            If NetworkGameActive = True Then
                frmOnlineHS.SetupHighScoreForm(True)
                frmOnlineHS.CheckOnlineHighScores(Player(Winner).Name, Player(Winner).Score, GameTime, ChallengeGame, GameTypeStr, SoundOn, HighScoreUser)
            Else
                If frmStartup.GetPublicIPAddress <> "" Then
                    frmOnlineHS.SetupHighScoreForm(True)
                    frmOnlineHS.CheckOnlineHighScores(Player(Winner).Name, Player(Winner).Score, GameTime, ChallengeGame, GameTypeStr, SoundOn, HighScoreUser)
                Else
                    frmOnlineHS.Close()
                End If
            End If
        End If

    End Sub

#Region "Players and Options"
    ''' <summary>
    ''' Per-player record; Name and Score are what OnlineScores sends for the winner. As a structure
    ''' it is copied on assignment, so changes made to a copy do not reach the stored element.
    ''' </summary>
    Public Structure Players
        Dim Name As String
        Dim ID As Integer
        Dim Score As Integer
        Dim Ready As Boolean
        Dim Serial As String
        Dim RouterIP As String
    End Structure

    ''' <summary>
    ''' Game option settings, with up to eight player name slots. When created without Initialize,
    ''' the language defaults apply: Game is 0 and the names are Nothing.
    ''' </summary>
    Public Structure GOptions
        Dim Game As Integer
        Dim AIDiff As Integer
        Dim Players As Integer
        Dim Rounds As Integer
        Dim Challenge As Boolean
        Dim Sound As Boolean
        Dim Name1 As String
        Dim Name2 As String
        Dim Name3 As String
        Dim Name4 As String
        Dim Name5 As String
        Dim Name6 As String
        Dim Name7 As String
        Dim Name8 As String

        ''' <summary>
        ''' Resets to a known empty state. Game becomes -1, the counts become 0, the flags become
        ''' False, and every name becomes an empty string instead of Nothing.
        ''' </summary>
        Public Sub Initialize()
            Game = -1
            Players = 0
            Rounds = 0
            AIDiff = 0
            Challenge = False
            Sound = False
            Name1 = ""
            Name2 = ""
            Name3 = ""
            Name4 = ""
            Name5 = ""
            Name6 = ""
            Name7 = ""
            Name8 = ""
        End Sub

        ''' <summary>
        ''' Every argument is optional, so a bare call gives Players 1, Rounds 1, Game -1 and AIDiff
        ''' 1, with both flags False. This differs from Initialize, which leaves Players and Rounds
        ''' at 0. The names are not touched.
        ''' </summary>
        Public Sub SetGO(Optional ByVal NumberOfPlayers As Integer = 1, Optional ByVal NumberOfRounds As Integer = 1, Optional ByVal GameType As Integer = -1, Optional ByVal AIDifficulty As Integer = 1, Optional ByVal ChallengeGame As Boolean = False, Optional ByVal SoundOn As Boolean = False)
            Game = GameType
            Players = NumberOfPlayers
            Rounds = NumberOfRounds
            AIDiff = AIDifficulty
            Challenge = ChallengeGame
            Sound = SoundOn
        End Sub

        ''' <summary>
        ''' Only non-empty arguments overwrite a slot, so SetNames("P1") changes Name1 and keeps
        ''' Name2 through Name8. A name therefore cannot be cleared here; Initialize is the way to
        ''' blank the names.
        ''' </summary>
        Public Sub SetNames(Optional ByVal Player1 As String = "", Optional ByVal Player2 As String = "", Optional ByVal Player3 As String = "", Optional ByVal Player4 As String = "", Optional ByVal Player5 As String = "", Optional ByVal Player6 As String = "", Optional ByVal Player7 As String = "", Optional ByVal Player8 As String = "")
            ' In Visual Basic, Nothing compares equal to an empty string, so passing Nothing also
            ' leaves the slot unchanged.
            If Not Player1 = "" Then
                Name1 = Player1
            End If
            If Not Player2 = "" Then
                Name2 = Player2
            End If
            If Not Player3 = "" Then
                Name3 = Player3
            End If
            If Not Player4 = "" Then
                Name4 = Player4
            End If
            If Not Player5 = "" Then
                Name5 = Player5
            End If
            If Not Player6 = "" Then
                Name6 = Player6
            End If
            If Not Player7 = "" Then
                Name7 = Player7
            End If
            If Not Player8 = "" Then
                Name8 = Player8
            End If
        End Sub
    End Structure
#End Region

End Class
