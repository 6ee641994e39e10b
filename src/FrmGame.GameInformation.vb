' Turns the form's 88 tile buttons into fixed-order strings and back again, so that one game can
' share its board with others over MyNetworkGame. The buttons are always walked in the same
' sequence: the 49 buttons Button000 to Button066, then the 25 buttons Button100 to Button144, the
' 9 buttons Button200 to Button222, the 4 buttons Button300 to Button311, and last Button400. The
' string position of each button is set by this sequence alone. SendGameInformation builds the
' Text string and sends it under message code 983. ReceivedGameInformation checks the length of an
' incoming string, rebuilds the board through SetupBoardFromNetwork and answers with code 982.
' Both paths finish by marking every player Ready.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Joins the Text of all 88 buttons in the fixed board order. The result is 88 characters long
    ''' only while each button holds exactly one character, which is the length
    ''' ReceivedGameInformation checks for; an empty or longer Text shifts every later position.
    ''' </summary>
    Private Function GetBoardValues() As String
        ' Starts empty, so each of the five appends below only extends the string.
        Dim result As String = ""

        ' Positions 1 to 49 come from the seven rows Button000 to Button066, read row by row with
        ' the last digit as the inner step.
        result &= Button000.Text & Button001.Text & Button002.Text & Button003.Text & Button004.Text _
            & Button005.Text & Button006.Text & Button010.Text & Button011.Text & Button012.Text & Button013.Text _
            & Button014.Text & Button015.Text & Button016.Text & Button020.Text & Button021.Text & Button022.Text _
            & Button023.Text & Button024.Text & Button025.Text & Button026.Text & Button030.Text & Button031.Text _
            & Button032.Text & Button033.Text & Button034.Text & Button035.Text & Button036.Text & Button040.Text _
            & Button041.Text & Button042.Text & Button043.Text & Button044.Text & Button045.Text & Button046.Text _
            & Button050.Text & Button051.Text & Button052.Text & Button053.Text & Button054.Text & Button055.Text _
            & Button056.Text & Button060.Text & Button061.Text & Button062.Text & Button063.Text & Button064.Text _
            & Button065.Text & Button066.Text

        ' Positions 50 to 74 come from the five rows Button100 to Button144; for example,
        ' Button110 lands at 50 + 5 = 55.
        result &= Button100.Text & Button101.Text & Button102.Text & Button103.Text & Button104.Text _
            & Button110.Text & Button111.Text & Button112.Text & Button113.Text & Button114.Text _
            & Button120.Text & Button121.Text & Button122.Text & Button123.Text & Button124.Text _
            & Button130.Text & Button131.Text & Button132.Text & Button133.Text & Button134.Text _
            & Button140.Text & Button141.Text & Button142.Text & Button143.Text & Button144.Text

        ' Positions 75 to 83 come from the three rows Button200 to Button222.
        result &= Button200.Text & Button201.Text & Button202.Text & Button210.Text & Button211.Text & _
            Button212.Text & Button220.Text & Button221.Text & Button222.Text

        ' Positions 84 to 87 come from Button300, Button301, Button310 and Button311.
        result &= Button300.Text & Button301.Text & Button310.Text & Button311.Text

        ' Position 88 comes from the single button Button400.
        result &= Button400.Text

        Return result
    End Function

    ''' <summary>
    ''' Builds one "Y" or "N" per button in the same 88-button order used for the Text string, so
    ''' position k of both strings describes the same button. Unlike the Text string, the length
    ''' here is always exactly 88. For example, if Button000 is shown and Button001 is hidden, the
    ''' result starts "YN".
    ''' </summary>
    Private Function GetTilesVisible() As String
        Dim result As String = ""

        ' Characters 1 to 49 cover the seven rows of the 0-prefixed buttons.
        If Button000.Visible Then result &= "Y" Else result &= "N"
        If Button001.Visible Then result &= "Y" Else result &= "N"
        If Button002.Visible Then result &= "Y" Else result &= "N"
        If Button003.Visible Then result &= "Y" Else result &= "N"
        If Button004.Visible Then result &= "Y" Else result &= "N"
        If Button005.Visible Then result &= "Y" Else result &= "N"
        If Button006.Visible Then result &= "Y" Else result &= "N"

        If Button010.Visible Then result &= "Y" Else result &= "N"
        If Button011.Visible Then result &= "Y" Else result &= "N"
        If Button012.Visible Then result &= "Y" Else result &= "N"
        If Button013.Visible Then result &= "Y" Else result &= "N"
        If Button014.Visible Then result &= "Y" Else result &= "N"
        If Button015.Visible Then result &= "Y" Else result &= "N"
        If Button016.Visible Then result &= "Y" Else result &= "N"

        If Button020.Visible Then result &= "Y" Else result &= "N"
        If Button021.Visible Then result &= "Y" Else result &= "N"
        If Button022.Visible Then result &= "Y" Else result &= "N"
        If Button023.Visible Then result &= "Y" Else result &= "N"
        If Button024.Visible Then result &= "Y" Else result &= "N"
        If Button025.Visible Then result &= "Y" Else result &= "N"
        If Button026.Visible Then result &= "Y" Else result &= "N"

        If Button030.Visible Then result &= "Y" Else result &= "N"
        If Button031.Visible Then result &= "Y" Else result &= "N"
        If Button032.Visible Then result &= "Y" Else result &= "N"
        If Button033.Visible Then result &= "Y" Else result &= "N"
        If Button034.Visible Then result &= "Y" Else result &= "N"
        If Button035.Visible Then result &= "Y" Else result &= "N"
        If Button036.Visible Then result &= "Y" Else result &= "N"

        If Button040.Visible Then result &= "Y" Else result &= "N"
        If Button041.Visible Then result &= "Y" Else result &= "N"
        If Button042.Visible Then result &= "Y" Else result &= "N"
        If Button043.Visible Then result &= "Y" Else result &= "N"
        If Button044.Visible Then result &= "Y" Else result &= "N"
        If Button045.Visible Then result &= "Y" Else result &= "N"
        If Button046.Visible Then result &= "Y" Else result &= "N"

        If Button050.Visible Then result &= "Y" Else result &= "N"
        If Button051.Visible Then result &= "Y" Else result &= "N"
        If Button052.Visible Then result &= "Y" Else result &= "N"
        If Button053.Visible Then result &= "Y" Else result &= "N"
        If Button054.Visible Then result &= "Y" Else result &= "N"
        If Button055.Visible Then result &= "Y" Else result &= "N"
        If Button056.Visible Then result &= "Y" Else result &= "N"

        If Button060.Visible Then result &= "Y" Else result &= "N"
        If Button061.Visible Then result &= "Y" Else result &= "N"
        If Button062.Visible Then result &= "Y" Else result &= "N"
        If Button063.Visible Then result &= "Y" Else result &= "N"
        If Button064.Visible Then result &= "Y" Else result &= "N"
        If Button065.Visible Then result &= "Y" Else result &= "N"
        If Button066.Visible Then result &= "Y" Else result &= "N"

        ' Characters 50 to 74 cover the 1-prefixed buttons, five per row.
        If Button100.Visible Then result &= "Y" Else result &= "N"
        If Button101.Visible Then result &= "Y" Else result &= "N"
        If Button102.Visible Then result &= "Y" Else result &= "N"
        If Button103.Visible Then result &= "Y" Else result &= "N"
        If Button104.Visible Then result &= "Y" Else result &= "N"

        If Button110.Visible Then result &= "Y" Else result &= "N"
        If Button111.Visible Then result &= "Y" Else result &= "N"
        If Button112.Visible Then result &= "Y" Else result &= "N"
        If Button113.Visible Then result &= "Y" Else result &= "N"
        If Button114.Visible Then result &= "Y" Else result &= "N"

        If Button120.Visible Then result &= "Y" Else result &= "N"
        If Button121.Visible Then result &= "Y" Else result &= "N"
        If Button122.Visible Then result &= "Y" Else result &= "N"
        If Button123.Visible Then result &= "Y" Else result &= "N"
        If Button124.Visible Then result &= "Y" Else result &= "N"

        If Button130.Visible Then result &= "Y" Else result &= "N"
        If Button131.Visible Then result &= "Y" Else result &= "N"
        If Button132.Visible Then result &= "Y" Else result &= "N"
        If Button133.Visible Then result &= "Y" Else result &= "N"
        If Button134.Visible Then result &= "Y" Else result &= "N"

        If Button140.Visible Then result &= "Y" Else result &= "N"
        If Button141.Visible Then result &= "Y" Else result &= "N"
        If Button142.Visible Then result &= "Y" Else result &= "N"
        If Button143.Visible Then result &= "Y" Else result &= "N"
        If Button144.Visible Then result &= "Y" Else result &= "N"

        ' Characters 75 to 83 cover the 2-prefixed buttons, three per row.
        If Button200.Visible Then result &= "Y" Else result &= "N"
        If Button201.Visible Then result &= "Y" Else result &= "N"
        If Button202.Visible Then result &= "Y" Else result &= "N"

        If Button210.Visible Then result &= "Y" Else result &= "N"
        If Button211.Visible Then result &= "Y" Else result &= "N"
        If Button212.Visible Then result &= "Y" Else result &= "N"

        If Button220.Visible Then result &= "Y" Else result &= "N"
        If Button221.Visible Then result &= "Y" Else result &= "N"
        If Button222.Visible Then result &= "Y" Else result &= "N"

        ' Characters 84 to 87 cover the four 3-prefixed buttons.
        If Button300.Visible Then result &= "Y" Else result &= "N"
        If Button301.Visible Then result &= "Y" Else result &= "N"

        If Button310.Visible Then result &= "Y" Else result &= "N"
        If Button311.Visible Then result &= "Y" Else result &= "N"

        ' Character 88 covers Button400.
        If Button400.Visible Then result &= "Y" Else result &= "N"

        Return result
    End Function

    ''' <summary>
    ''' Sends the current board to one player or to everyone, then marks all local players Ready.
    ''' The default of -1 selects the broadcast path.
    ''' </summary>
    Private Sub SendGameInformation(Optional ByVal playerID As Integer = -1)
        Dim result As String = ""

        ' Builds the same 88-position Text string as GetBoardValues, in the same button order, so
        ' the receiver can read it back with SetupBoardFromNetwork.
        result = Button000.Text & Button001.Text & Button002.Text & Button003.Text & Button004.Text _
            & Button005.Text & Button006.Text & Button010.Text & Button011.Text & Button012.Text & Button013.Text _
            & Button014.Text & Button015.Text & Button016.Text & Button020.Text & Button021.Text & Button022.Text _
            & Button023.Text & Button024.Text & Button025.Text & Button026.Text & Button030.Text & Button031.Text _
            & Button032.Text & Button033.Text & Button034.Text & Button035.Text & Button036.Text & Button040.Text _
            & Button041.Text & Button042.Text & Button043.Text & Button044.Text & Button045.Text & Button046.Text _
            & Button050.Text & Button051.Text & Button052.Text & Button053.Text & Button054.Text & Button055.Text _
            & Button056.Text & Button060.Text & Button061.Text & Button062.Text & Button063.Text & Button064.Text _
            & Button065.Text & Button066.Text

        result &= Button100.Text & Button101.Text & Button102.Text & Button103.Text & Button104.Text _
            & Button110.Text & Button111.Text & Button112.Text & Button113.Text & Button114.Text _
            & Button120.Text & Button121.Text & Button122.Text & Button123.Text & Button124.Text _
            & Button130.Text & Button131.Text & Button132.Text & Button133.Text & Button134.Text _
            & Button140.Text & Button141.Text & Button142.Text & Button143.Text & Button144.Text

        result &= Button200.Text & Button201.Text & Button202.Text & Button210.Text & Button211.Text & _
            Button212.Text & Button220.Text & Button221.Text & Button222.Text

        result &= Button300.Text & Button301.Text & Button310.Text & Button311.Text

        result &= Button400.Text

        ' Only slots 0 to 7 of Player count as a single target; -1, and any other out-of-range
        ' value, falls through to the broadcast call.
        If playerID > -1 And playerID < 8 Then
            ' Sends code 983 with the board string to the ID stored for that player, using the
            ' overload that also takes 999.
            MyNetworkGame.SendMessage(Player(playerID).ID, 999, 983, result)
        Else
            ' Sends code 983 with the board string through the overload that names no target
            ' player.
            MyNetworkGame.SendMessage(983, result)

        End If
        'Set each player to ready
        For i As Integer = 0 To NumPlayers - 1
            ' Runs for both the targeted and the broadcast send, covering slots 0 to NumPlayers -
            ' 1; with NumPlayers at 0 the loop does nothing.
            Player(i).Ready = True
        Next

    End Sub

    ''' <summary>
    ''' Handles an incoming board string and reports back under code 982 whether it was used: "Y"
    ''' after the board is rebuilt, "N" when the string was rejected.
    ''' </summary>
    Private Sub ReceivedGameInformation(ByVal gameinfo As String)
        Dim i As Integer = 0

        ' Length is the only check made: any 88-character string is accepted whatever its
        ' characters, and Len of Nothing is 0, so a missing string is rejected.
        If Len(gameinfo) = 88 Then
            ' Runs before SetupBoardFromNetwork, so the received tiles are applied last and win
            ' over any button state that NewGame sets.
            NewGame(False)
            SetupBoardFromNetwork(gameinfo)
            ' The reply goes out only after the board is rebuilt, so a "Y" means the new tiles are
            ' already on the buttons.
            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 982, "Y")

            For i = 0 To NumPlayers - 1
                Player(i).Ready = True
            Next

        Else
            ' On the rejected path the board and the players' Ready flags stay as they were.
            MyNetworkGame.SendMessage(MyNetworkGame.PlayerID, 982, "N")
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the board from an 88-character string in three passes: every button is enabled,
    ''' then every button is made visible, then each button's Text is set to one character read from
    ''' its fixed position. The positions match the order used by GetBoardValues and
    ''' SendGameInformation. Mid returns an empty string when its start lies past the end, so a
    ''' shorter string leaves the trailing buttons blank instead of failing.
    ''' </summary>
    Private Sub SetupBoardFromNetwork(ByVal tiles As String)
        ' The first pass enables all 88 buttons, clearing any disabled state left by the previous
        ' game.
        Button000.Enabled = True
        Button001.Enabled = True
        Button002.Enabled = True
        Button003.Enabled = True
        Button004.Enabled = True
        Button005.Enabled = True
        Button006.Enabled = True
        Button010.Enabled = True
        Button011.Enabled = True
        Button012.Enabled = True
        Button013.Enabled = True
        Button014.Enabled = True
        Button015.Enabled = True
        Button016.Enabled = True
        Button020.Enabled = True
        Button021.Enabled = True
        Button022.Enabled = True
        Button023.Enabled = True
        Button024.Enabled = True
        Button025.Enabled = True
        Button026.Enabled = True
        Button030.Enabled = True
        Button031.Enabled = True
        Button032.Enabled = True
        Button033.Enabled = True
        Button034.Enabled = True
        Button035.Enabled = True
        Button036.Enabled = True
        Button040.Enabled = True
        Button041.Enabled = True
        Button042.Enabled = True
        Button043.Enabled = True
        Button044.Enabled = True
        Button045.Enabled = True
        Button046.Enabled = True
        Button050.Enabled = True
        Button051.Enabled = True
        Button052.Enabled = True
        Button053.Enabled = True
        Button054.Enabled = True
        Button055.Enabled = True
        Button056.Enabled = True
        Button060.Enabled = True
        Button061.Enabled = True
        Button062.Enabled = True
        Button063.Enabled = True
        Button064.Enabled = True
        Button065.Enabled = True
        Button066.Enabled = True

        Button100.Enabled = True
        Button101.Enabled = True
        Button102.Enabled = True
        Button103.Enabled = True
        Button104.Enabled = True
        Button110.Enabled = True
        Button111.Enabled = True
        Button112.Enabled = True
        Button113.Enabled = True
        Button114.Enabled = True
        Button120.Enabled = True
        Button121.Enabled = True
        Button122.Enabled = True
        Button123.Enabled = True
        Button124.Enabled = True
        Button130.Enabled = True
        Button131.Enabled = True
        Button132.Enabled = True
        Button133.Enabled = True
        Button134.Enabled = True
        Button140.Enabled = True
        Button141.Enabled = True
        Button142.Enabled = True
        Button143.Enabled = True
        Button144.Enabled = True

        Button200.Enabled = True
        Button201.Enabled = True
        Button202.Enabled = True
        Button210.Enabled = True
        Button211.Enabled = True
        Button212.Enabled = True
        Button220.Enabled = True
        Button221.Enabled = True
        Button222.Enabled = True

        Button300.Enabled = True
        Button301.Enabled = True
        Button310.Enabled = True
        Button311.Enabled = True

        Button400.Enabled = True

        ' The second pass shows all 88 buttons, so the hidden/shown pattern that GetTilesVisible
        ' reports is all "Y" after a rebuild.
        Button000.Visible = True
        Button001.Visible = True
        Button002.Visible = True
        Button003.Visible = True
        Button004.Visible = True
        Button005.Visible = True
        Button006.Visible = True
        Button010.Visible = True
        Button011.Visible = True
        Button012.Visible = True
        Button013.Visible = True
        Button014.Visible = True
        Button015.Visible = True
        Button016.Visible = True
        Button020.Visible = True
        Button021.Visible = True
        Button022.Visible = True
        Button023.Visible = True
        Button024.Visible = True
        Button025.Visible = True
        Button026.Visible = True
        Button030.Visible = True
        Button031.Visible = True
        Button032.Visible = True
        Button033.Visible = True
        Button034.Visible = True
        Button035.Visible = True
        Button036.Visible = True
        Button040.Visible = True
        Button041.Visible = True
        Button042.Visible = True
        Button043.Visible = True
        Button044.Visible = True
        Button045.Visible = True
        Button046.Visible = True
        Button050.Visible = True
        Button051.Visible = True
        Button052.Visible = True
        Button053.Visible = True
        Button054.Visible = True
        Button055.Visible = True
        Button056.Visible = True
        Button060.Visible = True
        Button061.Visible = True
        Button062.Visible = True
        Button063.Visible = True
        Button064.Visible = True
        Button065.Visible = True
        Button066.Visible = True

        Button100.Visible = True
        Button101.Visible = True
        Button102.Visible = True
        Button103.Visible = True
        Button104.Visible = True
        Button110.Visible = True
        Button111.Visible = True
        Button112.Visible = True
        Button113.Visible = True
        Button114.Visible = True
        Button120.Visible = True
        Button121.Visible = True
        Button122.Visible = True
        Button123.Visible = True
        Button124.Visible = True
        Button130.Visible = True
        Button131.Visible = True
        Button132.Visible = True
        Button133.Visible = True
        Button134.Visible = True
        Button140.Visible = True
        Button141.Visible = True
        Button142.Visible = True
        Button143.Visible = True
        Button144.Visible = True

        Button200.Visible = True
        Button201.Visible = True
        Button202.Visible = True
        Button210.Visible = True
        Button211.Visible = True
        Button212.Visible = True
        Button220.Visible = True
        Button221.Visible = True
        Button222.Visible = True

        Button300.Visible = True
        Button301.Visible = True
        Button310.Visible = True
        Button311.Visible = True

        Button400.Visible = True

        ' The third pass assigns Text. Left(tiles, 1) reads position 1, the same character as
        ' Mid(tiles, 1, 1); the 0-prefixed buttons take positions 1 to 49 at seven per row, so
        ' Button0RC reads position 1 + 7R + C.
        Button000.Text = Strings.Left(tiles, 1)
        Button001.Text = Mid(tiles, 2, 1)
        Button002.Text = Mid(tiles, 3, 1)
        Button003.Text = Mid(tiles, 4, 1)
        Button004.Text = Mid(tiles, 5, 1)
        Button005.Text = Mid(tiles, 6, 1)
        Button006.Text = Mid(tiles, 7, 1)

        Button010.Text = Mid(tiles, 8, 1)
        Button011.Text = Mid(tiles, 9, 1)
        Button012.Text = Mid(tiles, 10, 1)
        Button013.Text = Mid(tiles, 11, 1)
        Button014.Text = Mid(tiles, 12, 1)
        Button015.Text = Mid(tiles, 13, 1)
        Button016.Text = Mid(tiles, 14, 1)

        Button020.Text = Mid(tiles, 15, 1)
        Button021.Text = Mid(tiles, 16, 1)
        Button022.Text = Mid(tiles, 17, 1)
        Button023.Text = Mid(tiles, 18, 1)
        Button024.Text = Mid(tiles, 19, 1)
        Button025.Text = Mid(tiles, 20, 1)
        Button026.Text = Mid(tiles, 21, 1)

        Button030.Text = Mid(tiles, 22, 1)
        Button031.Text = Mid(tiles, 23, 1)
        Button032.Text = Mid(tiles, 24, 1)
        Button033.Text = Mid(tiles, 25, 1)
        Button034.Text = Mid(tiles, 26, 1)
        Button035.Text = Mid(tiles, 27, 1)
        Button036.Text = Mid(tiles, 28, 1)

        Button040.Text = Mid(tiles, 29, 1)
        Button041.Text = Mid(tiles, 30, 1)
        Button042.Text = Mid(tiles, 31, 1)
        Button043.Text = Mid(tiles, 32, 1)
        Button044.Text = Mid(tiles, 33, 1)
        Button045.Text = Mid(tiles, 34, 1)
        Button046.Text = Mid(tiles, 35, 1)

        Button050.Text = Mid(tiles, 36, 1)
        Button051.Text = Mid(tiles, 37, 1)
        Button052.Text = Mid(tiles, 38, 1)
        Button053.Text = Mid(tiles, 39, 1)
        Button054.Text = Mid(tiles, 40, 1)
        Button055.Text = Mid(tiles, 41, 1)
        Button056.Text = Mid(tiles, 42, 1)

        Button060.Text = Mid(tiles, 43, 1)
        Button061.Text = Mid(tiles, 44, 1)
        Button062.Text = Mid(tiles, 45, 1)
        Button063.Text = Mid(tiles, 46, 1)
        Button064.Text = Mid(tiles, 47, 1)
        Button065.Text = Mid(tiles, 48, 1)
        Button066.Text = Mid(tiles, 49, 1)

        ' The 1-prefixed buttons start at offset 50, at five per row: Button1RC reads position 50
        ' + 5R + C, so Button134 reads 50 + 15 + 4 = 69.
        Button100.Text = Mid(tiles, 50, 1)
        Button101.Text = Mid(tiles, 51, 1)
        Button102.Text = Mid(tiles, 52, 1)
        Button103.Text = Mid(tiles, 53, 1)
        Button104.Text = Mid(tiles, 54, 1)

        Button110.Text = Mid(tiles, 55, 1)
        Button111.Text = Mid(tiles, 56, 1)
        Button112.Text = Mid(tiles, 57, 1)
        Button113.Text = Mid(tiles, 58, 1)
        Button114.Text = Mid(tiles, 59, 1)

        Button120.Text = Mid(tiles, 60, 1)
        Button121.Text = Mid(tiles, 61, 1)
        Button122.Text = Mid(tiles, 62, 1)
        Button123.Text = Mid(tiles, 63, 1)
        Button124.Text = Mid(tiles, 64, 1)

        Button130.Text = Mid(tiles, 65, 1)
        Button131.Text = Mid(tiles, 66, 1)
        Button132.Text = Mid(tiles, 67, 1)
        Button133.Text = Mid(tiles, 68, 1)
        Button134.Text = Mid(tiles, 69, 1)

        Button140.Text = Mid(tiles, 70, 1)
        Button141.Text = Mid(tiles, 71, 1)
        Button142.Text = Mid(tiles, 72, 1)
        Button143.Text = Mid(tiles, 73, 1)
        Button144.Text = Mid(tiles, 74, 1)

        ' The 2-prefixed buttons start at offset 75, at three per row: Button2RC reads position 75
        ' + 3R + C, so Button221 reads 75 + 6 + 1 = 82.
        Button200.Text = Mid(tiles, 75, 1)
        Button201.Text = Mid(tiles, 76, 1)
        Button202.Text = Mid(tiles, 77, 1)

        Button210.Text = Mid(tiles, 78, 1)
        Button211.Text = Mid(tiles, 79, 1)
        Button212.Text = Mid(tiles, 80, 1)

        Button220.Text = Mid(tiles, 81, 1)
        Button221.Text = Mid(tiles, 82, 1)
        Button222.Text = Mid(tiles, 83, 1)

        ' The 3-prefixed buttons take positions 84 to 87, at two per row.
        Button300.Text = Mid(tiles, 84, 1)
        Button301.Text = Mid(tiles, 85, 1)

        Button310.Text = Mid(tiles, 86, 1)
        Button311.Text = Mid(tiles, 87, 1)

        ' The last character, position 88, goes to Button400, which matches the length
        ' ReceivedGameInformation requires.
        Button400.Text = Mid(tiles, 88, 1)
    End Sub

End Class
