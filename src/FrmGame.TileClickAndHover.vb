' Shows a player's details in the status label when the mouse hovers over a player or score label,
' and passes tile-button clicks on to ChooseTile. Both handlers work on form-wide state: the
' Player array, GameState, HoverWait and LabelStatus. A hover writes the status text and then sets
' HoverWait. A click reaches ChooseTile only when GameState equals ChooseTiles and both dice
' buttons' texts pass IsSingleDigit.
Partial Public Class FrmGame

    Inherits System.Windows.Forms.Form

    Private Sub LabelPlayer_Hover(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
      LabelPlayer0.MouseHover, LabelPlayer1.MouseHover, LabelPlayer2.MouseHover, _
      LabelPlayer3.MouseHover, LabelPlayer4.MouseHover, LabelPlayer5.MouseHover, LabelPlayer6.MouseHover, _
      LabelPlayer7.MouseHover, LabelScore0.MouseHover, LabelScore1.MouseHover, LabelScore2.MouseHover, _
      LabelScore3.MouseHover, LabelScore4.MouseHover, LabelScore5.MouseHover, LabelScore6.MouseHover, LabelScore7.MouseHover

        ' Labels are told apart by the control itself, not by their text.
        Dim Which As Object = sender

        ' The digit in each label's name is the Player index it reads. For example, hovering
        ' LabelPlayer3 sets the status to Player(3).Name, then ": ", then LabelPlayer3.Tag. If the
        ' sender matches none of the sixteen labels, the status text is left unchanged.
        If Which Is LabelPlayer0 Then
            LabelStatus.Text = Player(0).Name & ": " & LabelPlayer0.Tag
        ElseIf Which Is LabelPlayer1 Then
            LabelStatus.Text = Player(1).Name & ": " & LabelPlayer1.Tag
        ElseIf Which Is LabelPlayer2 Then
            LabelStatus.Text = Player(2).Name & ": " & LabelPlayer2.Tag
        ElseIf Which Is LabelPlayer3 Then
            LabelStatus.Text = Player(3).Name & ": " & LabelPlayer3.Tag
        ElseIf Which Is LabelPlayer4 Then
            LabelStatus.Text = Player(4).Name & ": " & LabelPlayer4.Tag
        ElseIf Which Is LabelPlayer5 Then
            LabelStatus.Text = Player(5).Name & ": " & LabelPlayer5.Tag
        ElseIf Which Is LabelPlayer6 Then
            LabelStatus.Text = Player(6).Name & ": " & LabelPlayer6.Tag
        ElseIf Which Is LabelPlayer7 Then
            LabelStatus.Text = Player(7).Name & ": " & LabelPlayer7.Tag

        ElseIf Which Is LabelScore0 Then
            ' Each score label shows the Tag of the player label with the same digit, not its own
            ' Tag. So LabelScore2 and LabelPlayer2 produce identical status text.
            LabelStatus.Text = Player(0).Name & ": " & LabelPlayer0.Tag
        ElseIf Which Is LabelScore1 Then
            LabelStatus.Text = Player(1).Name & ": " & LabelPlayer1.Tag
        ElseIf Which Is LabelScore2 Then
            LabelStatus.Text = Player(2).Name & ": " & LabelPlayer2.Tag
        ElseIf Which Is LabelScore3 Then
            LabelStatus.Text = Player(3).Name & ": " & LabelPlayer3.Tag
        ElseIf Which Is LabelScore4 Then
            LabelStatus.Text = Player(4).Name & ": " & LabelPlayer4.Tag
        ElseIf Which Is LabelScore5 Then
            LabelStatus.Text = Player(5).Name & ": " & LabelPlayer5.Tag
        ElseIf Which Is LabelScore6 Then
            LabelStatus.Text = Player(6).Name & ": " & LabelPlayer6.Tag
        ElseIf Which Is LabelScore7 Then
            LabelStatus.Text = Player(7).Name & ": " & LabelPlayer7.Tag
        End If

        ' This runs after every hover, even when no branch above matched.
        HoverWait = 6

    End Sub

    ''' <summary>
    ''' One handler serves all 88 listed buttons. By name they form groups of 7x7 (0xx), 5x5 (1xx),
    ''' 3x3 (2xx), 2x2 (3xx) and one (400). The handler never looks at which control was clicked; it
    ''' uses only that control's Tag.
    ''' </summary>
    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles Button000.Click, Button010.Click, Button020.Click, Button030.Click, Button040.Click, _
      Button050.Click, Button060.Click, Button001.Click, Button011.Click, Button021.Click, Button031.Click, _
      Button041.Click, Button051.Click, Button061.Click, Button002.Click, Button012.Click, Button022.Click, _
      Button032.Click, Button042.Click, Button052.Click, Button062.Click, Button003.Click, Button013.Click, _
      Button023.Click, Button033.Click, Button043.Click, Button053.Click, Button063.Click, Button004.Click, _
      Button014.Click, Button024.Click, Button034.Click, Button044.Click, Button054.Click, Button064.Click, _
      Button005.Click, Button015.Click, Button025.Click, Button035.Click, Button045.Click, Button055.Click, _
      Button065.Click, Button006.Click, Button016.Click, Button026.Click, Button036.Click, Button046.Click, _
      Button056.Click, Button066.Click, Button100.Click, Button110.Click, Button120.Click, Button130.Click, _
      Button140.Click, Button101.Click, Button111.Click, Button121.Click, Button131.Click, Button141.Click, _
      Button102.Click, Button112.Click, Button122.Click, Button132.Click, Button142.Click, Button103.Click, _
      Button113.Click, Button123.Click, Button133.Click, Button143.Click, Button104.Click, Button114.Click, _
      Button124.Click, Button134.Click, Button144.Click, Button200.Click, Button210.Click, Button220.Click, _
      Button201.Click, Button211.Click, Button221.Click, Button202.Click, Button212.Click, Button222.Click, _
      Button300.Click, Button310.Click, Button301.Click, Button311.Click, Button400.Click

        ' Clicks are ignored unless the game is in ChooseTiles, the state that waits for a choice.
        If GameState = ChooseTiles Then
            ' Both dice texts must pass IsSingleDigit, otherwise the click does nothing. VB's And
            ' evaluates both calls, with no short-circuit.
            If IsSingleDigit(ButtonDie1.Text) And IsSingleDigit(ButtonDie2.Text) Then
                ' The sender is cast to Button so its Tag can be read as a string. This holds for
                ' every control in the Handles list, since all of them are buttons.
                ChooseTile(CStr(CType(sender, System.Windows.Forms.Button).Tag))

            End If
        End If

    End Sub

End Class
