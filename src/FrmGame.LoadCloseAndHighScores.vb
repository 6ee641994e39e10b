' Handles the game window's startup, shutdown and high-score table. On load it resets the player
' slots, seeds the random generator, and sets the icon, background and a title that reflects
' registration state. It also gives every board button a three-digit Tag. On closing, network
' state decides the path. A host cancels the close, disables controls and sends a disconnect
' message, while a client closes its connection and shows the owner form again. CheckHighScores
' ranks scores into configme.HI entries 0 to 9, calls MoveHighScores to open a slot by shifting
' lower entries down, and then saves the table.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so its events can be handled with Handles clauses; here it is used to
    ''' send the host's disconnect message and to close a client's connection.
    ''' </summary>
    Public WithEvents MyNetworkGame As clsNetworkGameFramework

    Private Sub FrmGame_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When CanClose is True, none of this runs and the form closes without touching the
        ' network or the owner form.
        If CanClose = False Then
            If NetworkGameActive Then
                If Hosting Then
                    ' Set before the message goes out, together with disabling the network button
                    ' and GroupBox3, so the countdown value and the locked controls are in place
                    ' while the window stays open.
                    WaitToKillServer = 20
                    ButtonNetwork.Enabled = False
                    GroupBox3.Enabled = False
                    ' The message is sent with code 999 and the text "Disconnect".
                    MyNetworkGame.SendMessage(999, "Disconnect")
                    ' Cancelling keeps the host's form open after the disconnect message, unlike
                    ' the client and local paths, which let the close proceed.
                    e.Cancel = True
                Else
                    MyNetworkGame.CloseConnection()
                    ' Me.Owner must have been set when this form was shown; if it is Nothing, this
                    ' line throws a NullReferenceException.
                    Me.Owner.Visible = True
                End If
            Else
                Me.Owner.Visible = True
            End If
        End If
    End Sub

    Private Sub FrmGame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer = 0

        ' Resets slots 0 through 7, so Player must have at least eight elements. Name, Serial and
        ' RouterIP become empty strings rather than Nothing.
        For i = 0 To 7
            'Initialize player info
            Player(i).ID = -1
            Player(i).Name = ""
            Player(i).Score = 0
            Player(i).Ready = False
            Player(i).Serial = ""
            Player(i).RouterIP = ""
        Next i

        ' Seeds the VB Rnd generator from the system timer, so Rnd sequences differ between runs.
        Randomize()

        'Set Icon 
        Me.Icon = My.Resources.pyramid

        'Set BackGround image
        BackgroundImage = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/background2.jpg")

        ' Minor and Build are joined with no separator, so version 2.1.5 shows as "2.15".
        If mReg.CheckKey("") Then
            Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & My.Application.Info.Version.Build
        Else
            Dim std As String = ""
            ' GetDaysLeft is called twice. Any value below 1, including negatives, shows the
            ' expired text, while a value of 3 gives "(3 days remaining)".
            If mReg.GetDaysLeft() < 1 Then
                std = "(Trial Period Expired)"
            Else
                std = "(" & mReg.GetDaysLeft() & " days remaining)"
            End If
            Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & My.Application.Info.Version.Build & " - Unregistered " & std
        End If

        ' Each button's Tag repeats the three digits of its own name as a string. The first digit
        ' groups the buttons into blocks of 7×7, 5×5, 3×3, 2×2 and 1, which is 88 buttons, and the
        ' last two digits run within each block's size.
        Button000.Tag = "000"
        Button001.Tag = "001"
        Button002.Tag = "002"
        Button003.Tag = "003"
        Button004.Tag = "004"
        Button005.Tag = "005"
        Button006.Tag = "006"

        Button010.Tag = "010"
        Button011.Tag = "011"
        Button012.Tag = "012"
        Button013.Tag = "013"
        Button014.Tag = "014"
        Button015.Tag = "015"
        Button016.Tag = "016"

        Button020.Tag = "020"
        Button021.Tag = "021"
        Button022.Tag = "022"
        Button023.Tag = "023"
        Button024.Tag = "024"
        Button025.Tag = "025"
        Button026.Tag = "026"

        Button030.Tag = "030"
        Button031.Tag = "031"
        Button032.Tag = "032"
        Button033.Tag = "033"
        Button034.Tag = "034"
        Button035.Tag = "035"
        Button036.Tag = "036"

        Button040.Tag = "040"
        Button041.Tag = "041"
        Button042.Tag = "042"
        Button043.Tag = "043"
        Button044.Tag = "044"
        Button045.Tag = "045"
        Button046.Tag = "046"

        Button050.Tag = "050"
        Button051.Tag = "051"
        Button052.Tag = "052"
        Button053.Tag = "053"
        Button054.Tag = "054"
        Button055.Tag = "055"
        Button056.Tag = "056"

        Button060.Tag = "060"
        Button061.Tag = "061"
        Button062.Tag = "062"
        Button063.Tag = "063"
        Button064.Tag = "064"
        Button065.Tag = "065"
        Button066.Tag = "066"

        Button100.Tag = "100"
        Button101.Tag = "101"
        Button102.Tag = "102"
        Button103.Tag = "103"
        Button104.Tag = "104"

        Button110.Tag = "110"
        Button111.Tag = "111"
        Button112.Tag = "112"
        Button113.Tag = "113"
        Button114.Tag = "114"

        Button120.Tag = "120"
        Button121.Tag = "121"
        Button122.Tag = "122"
        Button123.Tag = "123"
        Button124.Tag = "124"

        Button130.Tag = "130"
        Button131.Tag = "131"
        Button132.Tag = "132"
        Button133.Tag = "133"
        Button134.Tag = "134"

        Button140.Tag = "140"
        Button141.Tag = "141"
        Button142.Tag = "142"
        Button143.Tag = "143"
        Button144.Tag = "144"

        Button200.Tag = "200"
        Button201.Tag = "201"
        Button202.Tag = "202"

        Button210.Tag = "210"
        Button211.Tag = "211"
        Button212.Tag = "212"

        Button220.Tag = "220"
        Button221.Tag = "221"
        Button222.Tag = "222"

        Button300.Tag = "300"
        Button301.Tag = "301"

        Button310.Tag = "310"
        Button311.Tag = "311"

        Button400.Tag = "400"

    End Sub

    Private Function CheckHighScores() As Boolean

        Dim i As Integer = 0
        Dim max As Integer = 0
        Dim min As Integer = 0
        Dim result As Boolean = False

        ' A MultiPlayer game checks every player from 0 to NumPlayers-1. Otherwise only slot 0 is checked,
        ' or only this machine's slot MyTurn in a network game.
        If GameType = GameTypes.MultiPlayer Then
            ' With NumPlayers at 0, max becomes -1 and the loop below runs zero times; the upper
            ' bound of 7 on Player means NumPlayers above 8 would index past the initialized
            ' slots.
            max = NumPlayers - 1
        Else
            ' For multi player game check only your score
            max = 0
            If NetworkGameActive Then
                min = MyTurn
                max = MyTurn
            End If
        End If

        ' Each checked player is tested from entry 0 downward and placed at the first entry whose
        ' score is strictly lower. For example, with a table of 500, 400, 300 and a player with
        ' 350, the tests fail at 0 and 1 and pass at 2, so 2 through 8 shift to 3 through 9 and
        ' the player lands in 2. A tie does not displace an entry. Players are processed in slot
        ' order, so later players are compared against a table already changed by earlier ones.
        For i = min To max
            If Player(i).Score > configme.HI(0).Score Then
                'shift everyone down
                Call MoveHighScores(0)
                configme.HI(0).Name = Player(i).Name
                configme.HI(0).Score = Player(i).Score
                configme.HI(0).Time = GameTime
                ' Day stores only today's date, while Time takes the current GameTime.
                configme.HI(0).Day = System.DateTime.Today
                result = True
            Else
                If Player(i).Score > configme.HI(1).Score Then
                    Call MoveHighScores(1)
                    configme.HI(1).Name = Player(i).Name
                    configme.HI(1).Score = Player(i).Score
                    configme.HI(1).Time = GameTime
                    configme.HI(1).Day = System.DateTime.Today
                    result = True
                Else
                    If Player(i).Score > configme.HI(2).Score Then
                        Call MoveHighScores(2)
                        configme.HI(2).Name = Player(i).Name
                        configme.HI(2).Score = Player(i).Score
                        configme.HI(2).Time = GameTime
                        configme.HI(2).Day = System.DateTime.Today
                        result = True
                    Else
                        If Player(i).Score > configme.HI(3).Score Then
                            Call MoveHighScores(3)
                            configme.HI(3).Name = Player(i).Name
                            configme.HI(3).Score = Player(i).Score
                            configme.HI(3).Time = GameTime
                            configme.HI(3).Day = System.DateTime.Today
                            result = True
                        Else
                            If Player(i).Score > configme.HI(4).Score Then
                                Call MoveHighScores(4)
                                configme.HI(4).Name = Player(i).Name
                                configme.HI(4).Score = Player(i).Score
                                configme.HI(4).Time = GameTime
                                configme.HI(4).Day = System.DateTime.Today
                                result = True
                            Else
                                If Player(i).Score > configme.HI(5).Score Then
                                    Call MoveHighScores(5)
                                    configme.HI(5).Name = Player(i).Name
                                    configme.HI(5).Score = Player(i).Score
                                    configme.HI(5).Time = GameTime
                                    configme.HI(5).Day = System.DateTime.Today
                                    result = True
                                Else
                                    If Player(i).Score > configme.HI(6).Score Then
                                        Call MoveHighScores(6)
                                        configme.HI(6).Name = Player(i).Name
                                        configme.HI(6).Score = Player(i).Score
                                        configme.HI(6).Time = GameTime
                                        configme.HI(6).Day = System.DateTime.Today
                                        result = True
                                    Else
                                        If Player(i).Score > configme.HI(7).Score Then
                                            Call MoveHighScores(7)
                                            configme.HI(7).Name = Player(i).Name
                                            configme.HI(7).Score = Player(i).Score
                                            configme.HI(7).Time = GameTime
                                            configme.HI(7).Day = System.DateTime.Today
                                            result = True
                                        Else
                                            If Player(i).Score > configme.HI(8).Score Then
                                                Call MoveHighScores(8)
                                                configme.HI(8).Name = Player(i).Name
                                                configme.HI(8).Score = Player(i).Score
                                                configme.HI(8).Time = GameTime
                                                configme.HI(8).Day = System.DateTime.Today
                                                result = True
                                            Else
                                                ' A score not above entry 9 leaves the table
                                                ' unchanged and result untouched for this player.
                                                If Player(i).Score > configme.HI(9).Score Then
                                                    Call MoveHighScores(9)
                                                    configme.HI(9).Name = Player(i).Name
                                                    configme.HI(9).Score = Player(i).Score
                                                    configme.HI(9).Time = GameTime
                                                    configme.HI(9).Day = System.DateTime.Today
                                                    result = True
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next i

        ' The table is saved on every call, even when no score qualified.
        Call SaveHighScores()

        ' True when at least one checked player entered the table.
        Return result
    End Function

    ''' <summary>
    ''' Opens slot s by copying entries s through 8 one place lower. The old entry 9 is discarded,
    ''' and entry s keeps its old values until the caller overwrites it.
    ''' </summary>
    Private Sub MoveHighScores(ByVal s As Integer)

        ' shift everyone down
        Dim j As Integer
        ' For s = 9 there is nothing to shift, because the caller simply overwrites the last
        ' entry.
        If s < 9 Then
            ' Walking upward from the bottom means each entry is copied before it is overwritten.
            ' For s = 7, 8 moves to 9 first and then 7 moves to 8; the reverse order would copy
            ' the same entry down the table.
            For j = 8 To s Step -1
                configme.HI(j + 1).Name = configme.HI(j).Name
                configme.HI(j + 1).Score = configme.HI(j).Score
                configme.HI(j + 1).Time = configme.HI(j).Time
                configme.HI(j + 1).Day = configme.HI(j).Day
            Next j
        End If

    End Sub
End Class
