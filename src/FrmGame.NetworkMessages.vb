Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    Private Sub MyNetworkGame_MessageArrived(ByVal pID As Integer, ByVal Code As Integer, ByVal Message As String) Handles MyNetworkGame.MessageArrived
        Dim i, j, x As Integer
        Dim TempArray(), TempArray2() As String

        Select Case Code

            Case 0 'Chat Message
                AddChatMessage(pID, Message)

            Case 800 To 807  'more PlayerInfo Incoming
                ' Player slot messages are only taken by a client in the SettingUp state; the host
                ' ignores them.
                If Not Hosting And GameState = SettingUp Then
                    If SoundOn Then
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\join.wav", AudioPlayMode.Background)
                    End If
                    ' The slot is the code minus 800, so code 803 fills Player(3); codes 800 to
                    ' 807 cover the eight slots.
                    Player(Code - 800).Name = Message
                    Player(Code - 800).ID = pID
                    ' Both name and ID must match, so another player with the same name does not
                    ' take this client's turn slot.
                    If Player(Code - 800).Name = MyNetworkGame.PlayerName And Player(Code - 800).ID = (MyNetworkGame.PlayerID) Then
                        MyTurn = Code - 800
                    End If
                    Call UpdatePlayers()
                End If

            Case 945 '**** Game Information
                NetworkGamePlay(TranslatePlayerID(pID), "Sent Info", Message)

            Case 946 '**** Game Information
                NetworkGamePlay(TranslatePlayerID(pID), "Need Info", Message)

            Case 947
                NetworkGamePlay(TranslatePlayerID(pID), "New Game", Message)

            Case 948
                NetworkGamePlay(TranslatePlayerID(pID), "New Round", Message)

            Case 949
                NetworkGamePlay(TranslatePlayerID(pID), "Timer", Message)

            Case 950
                NetworkGamePlay(TranslatePlayerID(pID), "Turn", Message)

            Case 951
                NetworkGamePlay(TranslatePlayerID(pID), "Rolled", Message)

            Case 952
                NetworkGamePlay(TranslatePlayerID(pID), "Skip", Message)

            Case 953
                NetworkGamePlay(TranslatePlayerID(pID), "Tiles", Message)

            Case 954
                NetworkGamePlay(TranslatePlayerID(pID), "Score", Message)

            Case 955
                NetworkGamePlay(TranslatePlayerID(pID), "Tag", Message)

            Case 959
                NetworkGamePlay(TranslatePlayerID(pID), "Game Over", Message)

            Case 981 'Updates game state
                If Not Hosting Then
                    Call UpdateGameState(Message)
                End If

            Case 982 'Player is ready or not
                x = TranslatePlayerID(pID)
                ' Only slots 0 to 7 are changed; any other translated ID is ignored.
                If x > -1 And x < 8 Then
                    If Message = "Y" Then
                        Player(x).Ready = True
                    Else
                        Player(x).Ready = False
                        ' A player going not-ready is sent the game information again.
                        Call SendGameInformation(x)
                    End If
                End If

            Case 983 ' Sending Game Information
                If Not Hosting Then
                    Call ReceivedGameInformation(Message)
                End If


            Case 984 ' Player Name Setup is Ready or not
                i = TranslatePlayerID(pID)
                If Message = "Y" Then
                    If SoundOn Then 'play player selection sound if turn on
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\player_ready.wav", AudioPlayMode.Background)
                    End If
                    ' For slot 0 the ready sound is stopped at once and replaced by the all-ready
                    ' sound.
                    Select Case i
                        Case 0
                            If SoundOn Then
                                My.Computer.Audio.Stop()
                                My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\sound\allready.wav", AudioPlayMode.Background)
                            End If
                            ButtonReady1.Text = "Y"
                            ButtonReady1.BackColor = Color.Green
                        Case 1
                            ButtonReady2.Text = "Y"
                            ButtonReady2.BackColor = Color.Green
                        Case 2
                            ButtonReady3.Text = "Y"
                            ButtonReady3.BackColor = Color.Green
                        Case 3
                            ButtonReady4.Text = "Y"
                            ButtonReady4.BackColor = Color.Green
                        Case 4
                            ButtonReady5.Text = "Y"
                            ButtonReady5.BackColor = Color.Green
                        Case 5
                            ButtonReady6.Text = "Y"
                            ButtonReady6.BackColor = Color.Green
                        Case 6
                            ButtonReady7.Text = "Y"
                            ButtonReady7.BackColor = Color.Green
                        Case 7
                            ButtonReady8.Text = "Y"
                            ButtonReady8.BackColor = Color.Green
                    End Select
                Else
                    ' Any player going not-ready also resets slot 1's button and disables Button1.
                    Select Case i
                        Case 0
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = Color.Red
                        Case 1
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = Color.Red
                            Button1.Enabled = False
                            ButtonReady2.Text = "N"
                            ButtonReady2.BackColor = Color.Red
                        Case 2
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = Color.Red
                            Button1.Enabled = False
                            ButtonReady3.Text = "N"
                            ButtonReady3.BackColor = Color.Red
                        Case 3
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = Color.Red
                            Button1.Enabled = False
                            ButtonReady4.Text = "N"
                            ButtonReady4.BackColor = Color.Red
                        Case 4
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = Color.Red
                            Button1.Enabled = False
                            ButtonReady5.Text = "N"
                            ButtonReady5.BackColor = Color.Red
                        Case 5
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = Color.Red
                            Button1.Enabled = False
                            ButtonReady6.Text = "N"
                            ButtonReady6.BackColor = Color.Red
                        Case 6
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = Color.Red
                            Button1.Enabled = False
                            ButtonReady7.Text = "N"
                            ButtonReady7.BackColor = Color.Red
                        Case 7
                            ButtonReady1.Text = "N"
                            ButtonReady1.BackColor = Color.Red
                            Button1.Enabled = False
                            ButtonReady8.Text = "N"
                            ButtonReady8.BackColor = Color.Red
                    End Select
                End If

            Case 985 ' Active Players on Server
                If Not Hosting AndAlso Integer.TryParse(Message, x) Then
                    ' The local count is read before ActivePlayers is overwritten; reversing these
                    ' two lines would always make them equal.
                    i = CheckActivePlayers()
                    ActivePlayers = x
                    If ActivePlayers <> i Then
                        'local player count differs from the host's, ask the host for the player info
                        MyNetworkGame.SendMessage(987, CStr(MyNetworkGame.PlayerID))
                    End If
                End If


            Case 986 ' one player validating against others on server
                If Hosting Then
                    j = ValidateNetworkPlayer(Message)
                    ' j holds the Boolean result as an Integer, True as -1 and False as 0, so any
                    ' accepted join is nonzero.
                    If j Then
                        ' Only an accepted join broadcasts the current player count.
                        MyNetworkGame.SendMessage(985, CStr(ActivePlayers))
                    End If
                End If
            Case 987 ' Sends Player Info incoming with results of ActivePlayer.length
                If Hosting Then
                    Call SendPlayerInfo(-1)
                End If

            Case 988 ' Receiving NumberOfRounds from host
                If Not Hosting AndAlso Integer.TryParse(Message, x) Then
                    NumRounds = x
                End If


            Case 989 ' Receiving numplayers, numrounds, numberoftfourrollsfrom host
                If Not Hosting Then
                    ReDim TempArray(3)
                    TempArray = Split(Message, ", ", 3, vbTextCompare)
                    ' Message is "players, rounds, rolls", e.g. "4, 10, 3"; nothing changes unless
                    ' all three fields parse.
                    If TempArray.Length = 3 AndAlso Integer.TryParse(TempArray(0), i) AndAlso Integer.TryParse(TempArray(1), j) AndAlso Integer.TryParse(TempArray(2), x) Then
                        NumPlayers = i
                        NumRounds = j
                        NumRolls = x
                        NewRoll = True
                    End If
                End If

                'Error Message from network on Join
                'this message should trigger disconnect from chat
            Case 998
                ReDim TempArray2(2)
                TempArray2(0) = ""
                TempArray2(1) = ""
                ' Message is "playerID, text", e.g. "5, Serial Number in use"; the limit of 2
                ' keeps any further ", " inside the text.
                TempArray2 = Split(Message, ", ", 2, vbBinaryCompare)
                ' Only the client whose ID matches acts, so other clients ignore a rejection meant
                ' for someone else.
                If TempArray2.Length = 2 AndAlso Integer.TryParse(TempArray2(0), x) AndAlso MyNetworkGame.PlayerID = x Then
                    ' 999 is passed as the sender for this chat line.
                    Call AddChatMessage(999, TempArray2(1))
                    DisconnectFromNetwork = True
                End If

                'Disconnect from Chat exits chat only
            Case 999
                ' Only the flag is raised here; nothing in this handler closes the connection.
                DisconnectFromNetwork = True
        End Select

    End Sub

    ''' <summary>
    ''' Takes "playerID, serial, routerIP, localIP, pcName" and returns True when the join is
    ''' allowed. Every rejection except a malformed message sends code 998 to the joining ID.
    ''' </summary>
    Private Function ValidateNetworkPlayer(ByVal msg As String) As Boolean
        Dim TempArray() As String
        Dim Valid As Boolean = False
        Dim i, m, x As Integer

        ReDim TempArray(5)
        x = 0
        TempArray(0) = ""
        TempArray(1) = ""
        TempArray(2) = ""
        TempArray(3) = ""
        TempArray(4) = ""
        'load into temparray playerid, serial number and ipaddress and validate
        TempArray = Split(msg, ", ", 5, vbTextCompare)
        ' A malformed message is rejected without sending a 998 reply.
        If TempArray.Length < 5 OrElse Not Integer.TryParse(TempArray(0), x) Then
            Return False
        End If
        'Also find out if player already joined game using a lost network connection
        'If so replace existing connection with existing player info
        i = 0
        m = 0
        ' m stays 0 if no slot matches, so the serial checks below then compare against Player(0).
        For i = 0 To ActivePlayers - 1
            If x = Player(i).ID Then
                'find player
                Player(i).Serial = TempArray(1)  'validate game key
                Player(i).RouterIP = TempArray(2)
                m = i
                Exit For
            End If
        Next i
        ' A join carrying the host's own ID is rejected.
        If x = MyNetworkGame.PlayerID Then 'if this join is me
            MyNetworkGame.SendMessage(998, CStr(x) & ", Player already exists!")  'Forces disconnect from Server
            Return False
            'do not add this player to the player list
        End If
        ' A player behind the host's router is rejected only if the local IP or PC name equals the
        ' host's.
        If TempArray(2) = RouterIP.ToString Then
            'first test to see if player has same external ip on server
            If TempArray(3) = MyIP.ToString Or TempArray(4) = MyPCName Then  ' same ipaddress and pcname on server as theirs
                MyNetworkGame.SendMessage(998, CStr(x) & ", Player already connected on " + TempArray(4))  'Forces disconnect from Server
                Return False
            Else  'players behind same routerip but not same external ip regardless of pc or serial number is allowed to play
                ' This returns before the serial checks, so players on the host's router are never
                ' serial-checked.
                Return True
            End If
        ElseIf TempArray(1) = My.Settings.RegSerial Then
            MyNetworkGame.SendMessage(998, CStr(x) & ", Serial Number in use")  'Forces disconnect from Server
            'serial number in use on another routerip or computer with different routerip -> no reconnect allowed
            Return False
        Else
            ' From here only a serial clash can turn the result to False.
            Valid = True
            For i = 1 To ActivePlayers - 1
                If i <> m Then
                    ' Two players share a serial only if they are on the same router IP.
                    If Player(m).RouterIP <> Player(i).RouterIP Then
                        If Player(m).Serial = Player(i).Serial Then
                            'permit one player per serial per network
                            MyNetworkGame.SendMessage(998, CStr(x) & ", Serial Number in use")  'Forces disconnect from Server
                            Return False
                        End If
                    End If
                End If
            Next i
        End If
        Return Valid
    End Function

End Class
