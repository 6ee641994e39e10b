' Checks whether the button named by a three-digit tag is hemmed in by other buttons that are
' still visible. If it is, the method resets that button's image to index 0 and subtracts the
' number shown on it from AmountSelected. For tags starting with 0 or 1, and for 210 to 212, the
' button is hemmed in when both buttons whose middle digit is one lower and one higher are
' visible. Many tags are also hemmed in by one particular visible button whose first digit is one
' higher. AmountSelected, SoundOn, Turn and GameType are form-level state shared with the rest of
' the form, and a drop in AmountSelected is what triggers the blocked sound at the end.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only one Case runs per call, so at most one button is reset. A tag that matches no Case
    ''' leaves everything unchanged and plays no sound. That includes tags whose middle digit is the
    ''' lowest or highest of their group, such as 000, 060, 100 or 140.
    ''' </summary>
    Private Sub CheckforBlocked(ByVal tag As String)
        ' The starting total is kept so the test after the Select can tell whether a Case fired
        ' and lowered the total. It is declared Integer, so the later comparison is against this
        ' whole-number copy.
        Dim OldAmount As Integer = AmountSelected
        Select Case tag
            Case "010"
                ' Tags ending in 0 or 6 in the 0 group are tested only against their two side
                ' neighbours, with no button from the 1 group. Both neighbours must be visible at
                ' once.
                If Button000.Visible And Button020.Visible Then
                    ' The image is reset before CDbl runs. If the button's Text is not numeric,
                    ' CDbl throws InvalidCastException, and the image is already changed while
                    ' AmountSelected is not.
                    Button010.ImageIndex = 0 : AmountSelected -= CDbl(Button010.Text)
                End If
            Case "011"
                ' In Visual Basic And binds tighter than Or, so this reads (001 and 021 visible)
                ' or 100 visible: a visible 100 blocks 011 on its own. And and Or evaluate every
                ' operand, unlike AndAlso and OrElse.
                If Button001.Visible And Button021.Visible Or Button100.Visible Then
                    Button011.ImageIndex = 0 : AmountSelected -= CDbl(Button011.Text)
                End If
            Case "012"
                ' Worked case for 012: with 002 visible, 022 hidden and 101 visible, the test is
                ' (True And False) Or True, which is True, so 012 is reset. If 101 is also hidden,
                ' the result is False and nothing changes. The 1 group button's last two digits
                ' are each one less than this tag's (12 gives 01).
                If Button002.Visible And Button022.Visible Or Button101.Visible Then
                    Button012.ImageIndex = 0 : AmountSelected -= CDbl(Button012.Text)
                End If
            Case "013"
                If Button003.Visible And Button023.Visible Or Button102.Visible Then
                    Button013.ImageIndex = 0 : AmountSelected -= CDbl(Button013.Text)
                End If
            Case "014"
                If Button004.Visible And Button024.Visible Or Button103.Visible Then
                    Button014.ImageIndex = 0 : AmountSelected -= CDbl(Button014.Text)
                End If
            Case "015"
                If Button005.Visible And Button025.Visible Or Button104.Visible Then
                    Button015.ImageIndex = 0 : AmountSelected -= CDbl(Button015.Text)
                End If
            Case "016"
                ' Like 010, the last tag in each row of the 0 group has no 1 group check, so only
                ' its side neighbours decide.
                If Button006.Visible And Button026.Visible Then
                    Button016.ImageIndex = 0 : AmountSelected -= CDbl(Button016.Text)
                End If
            Case "020"
                If Button010.Visible And Button030.Visible Then
                    Button020.ImageIndex = 0 : AmountSelected -= CDbl(Button020.Text)
                End If
            Case "021"
                If Button011.Visible And Button031.Visible Or Button110.Visible Then
                    Button021.ImageIndex = 0 : AmountSelected -= CDbl(Button021.Text)
                End If
            Case "022"
                If Button012.Visible And Button032.Visible Or Button111.Visible Then
                    Button022.ImageIndex = 0 : AmountSelected -= CDbl(Button022.Text)
                End If
            Case "023"
                If Button013.Visible And Button033.Visible Or Button112.Visible Then
                    Button023.ImageIndex = 0 : AmountSelected -= CDbl(Button023.Text)
                End If
            Case "024"
                If Button014.Visible And Button034.Visible Or Button113.Visible Then
                    Button024.ImageIndex = 0 : AmountSelected -= CDbl(Button024.Text)
                End If
            Case "025"
                If Button015.Visible And Button035.Visible Or Button114.Visible Then
                    Button025.ImageIndex = 0 : AmountSelected -= CDbl(Button025.Text)
                End If
            Case "026"
                If Button016.Visible And Button036.Visible Then
                    Button026.ImageIndex = 0 : AmountSelected -= CDbl(Button026.Text)
                End If
            Case "030"
                If Button020.Visible And Button040.Visible Then
                    Button030.ImageIndex = 0 : AmountSelected -= CDbl(Button030.Text)
                End If
            Case "031"
                If Button021.Visible And Button041.Visible Or Button120.Visible Then
                    Button031.ImageIndex = 0 : AmountSelected -= CDbl(Button031.Text)
                End If
            Case "032"
                If Button022.Visible And Button042.Visible Or Button121.Visible Then
                    Button032.ImageIndex = 0 : AmountSelected -= CDbl(Button032.Text)
                End If
            Case "033"
                If Button023.Visible And Button043.Visible Or Button122.Visible Then
                    Button033.ImageIndex = 0 : AmountSelected -= CDbl(Button033.Text)
                End If
            Case "034"
                If Button024.Visible And Button044.Visible Or Button123.Visible Then
                    Button034.ImageIndex = 0 : AmountSelected -= CDbl(Button034.Text)
                End If
            Case "035"
                If Button025.Visible And Button045.Visible Or Button124.Visible Then
                    Button035.ImageIndex = 0 : AmountSelected -= CDbl(Button035.Text)
                End If
            Case "036"
                If Button026.Visible And Button046.Visible Then
                    Button036.ImageIndex = 0 : AmountSelected -= CDbl(Button036.Text)
                End If
            Case "040"
                If Button030.Visible And Button050.Visible Then
                    Button040.ImageIndex = 0 : AmountSelected -= CDbl(Button040.Text)
                End If
            Case "041"
                If Button031.Visible And Button051.Visible Or Button130.Visible Then
                    Button041.ImageIndex = 0 : AmountSelected -= CDbl(Button041.Text)
                End If
            Case "042"
                If Button032.Visible And Button052.Visible Or Button131.Visible Then
                    Button042.ImageIndex = 0 : AmountSelected -= CDbl(Button042.Text)
                End If
            Case "043"
                If Button033.Visible And Button053.Visible Or Button132.Visible Then
                    Button043.ImageIndex = 0 : AmountSelected -= CDbl(Button043.Text)
                End If
            Case "044"
                If Button034.Visible And Button054.Visible Or Button133.Visible Then
                    Button044.ImageIndex = 0 : AmountSelected -= CDbl(Button044.Text)
                End If
            Case "045"
                If Button035.Visible And Button055.Visible Or Button134.Visible Then
                    Button045.ImageIndex = 0 : AmountSelected -= CDbl(Button045.Text)
                End If
            Case "046"
                If Button036.Visible And Button056.Visible Then
                    Button046.ImageIndex = 0 : AmountSelected -= CDbl(Button046.Text)
                End If
            Case "050"
                If Button040.Visible And Button060.Visible Then
                    Button050.ImageIndex = 0 : AmountSelected -= CDbl(Button050.Text)
                End If
            Case "051"
                If Button041.Visible And Button061.Visible Or Button140.Visible Then
                    Button051.ImageIndex = 0 : AmountSelected -= CDbl(Button051.Text)
                End If
            Case "052"
                If Button042.Visible And Button062.Visible Or Button141.Visible Then
                    Button052.ImageIndex = 0 : AmountSelected -= CDbl(Button052.Text)
                End If
            Case "053"
                If Button043.Visible And Button063.Visible Or Button142.Visible Then
                    Button053.ImageIndex = 0 : AmountSelected -= CDbl(Button053.Text)
                End If
            Case "054"
                If Button044.Visible And Button064.Visible Or Button143.Visible Then
                    Button054.ImageIndex = 0 : AmountSelected -= CDbl(Button054.Text)
                End If
            Case "055"
                If Button045.Visible And Button065.Visible Or Button144.Visible Then
                    Button055.ImageIndex = 0 : AmountSelected -= CDbl(Button055.Text)
                End If
            Case "056"
                If Button046.Visible And Button066.Visible Then
                    Button056.ImageIndex = 0 : AmountSelected -= CDbl(Button056.Text)
                End If
            Case "110"
                ' The 1 group repeats the 0 group's pattern: side neighbours in the same group,
                ' plus, for last digits 1 to 3, the 2 group button whose last two digits are each
                ' one less.
                If Button100.Visible And Button120.Visible Then
                    Button110.ImageIndex = 0 : AmountSelected -= CDbl(Button110.Text)
                End If
            Case "111"
                If Button101.Visible And Button121.Visible Or Button200.Visible Then
                    Button111.ImageIndex = 0 : AmountSelected -= CDbl(Button111.Text)
                End If
            Case "112"
                If Button102.Visible And Button122.Visible Or Button201.Visible Then
                    Button112.ImageIndex = 0 : AmountSelected -= CDbl(Button112.Text)
                End If
            Case "113"
                If Button103.Visible And Button123.Visible Or Button202.Visible Then
                    Button113.ImageIndex = 0 : AmountSelected -= CDbl(Button113.Text)
                End If
            Case "114"
                ' Last digit 4 is the edge of the 1 group, so like 110 it is tested only against
                ' its side pair.
                If Button104.Visible And Button124.Visible Then
                    Button114.ImageIndex = 0 : AmountSelected -= CDbl(Button114.Text)
                End If
            Case "120"
                If Button110.Visible And Button130.Visible Then
                    Button120.ImageIndex = 0 : AmountSelected -= CDbl(Button120.Text)
                End If
            Case "121"
                If Button111.Visible And Button131.Visible Or Button210.Visible Then
                    Button121.ImageIndex = 0 : AmountSelected -= CDbl(Button121.Text)
                End If
            Case "122"
                If Button112.Visible And Button132.Visible Or Button211.Visible Then
                    Button122.ImageIndex = 0 : AmountSelected -= CDbl(Button122.Text)
                End If
            Case "123"
                If Button113.Visible And Button133.Visible Or Button212.Visible Then
                    Button123.ImageIndex = 0 : AmountSelected -= CDbl(Button123.Text)
                End If
            Case "124"
                If Button114.Visible And Button134.Visible Then
                    Button124.ImageIndex = 0 : AmountSelected -= CDbl(Button124.Text)
                End If
            Case "130"
                If Button120.Visible And Button140.Visible Then
                    Button130.ImageIndex = 0 : AmountSelected -= CDbl(Button130.Text)
                End If
            Case "131"
                If Button121.Visible And Button141.Visible Or Button220.Visible Then
                    Button131.ImageIndex = 0 : AmountSelected -= CDbl(Button131.Text)
                End If
            Case "132"
                If Button122.Visible And Button142.Visible Or Button221.Visible Then
                    Button132.ImageIndex = 0 : AmountSelected -= CDbl(Button132.Text)
                End If
            Case "133"
                If Button123.Visible And Button143.Visible Or Button222.Visible Then
                    Button133.ImageIndex = 0 : AmountSelected -= CDbl(Button133.Text)
                End If
            Case "134"
                If Button124.Visible And Button144.Visible Then
                    Button134.ImageIndex = 0 : AmountSelected -= CDbl(Button134.Text)
                End If
            Case "210"
                ' Tags 210 to 212 add the 3 group to the side-neighbour pair: 210 is also blocked
                ' by 300 or 310, 212 by 301 or 311, and 211 by any of those four.
                If Button200.Visible And Button220.Visible Or Button300.Visible Or Button310.Visible Then
                    Button210.ImageIndex = 0 : AmountSelected -= CDbl(Button210.Text)
                End If
            Case "211"
                ' Precedence again groups only the first two operands: (201 And 221) Or 300 Or 310
                ' Or 301 Or 311. Any one visible 3 group button is enough.
                If Button201.Visible And Button221.Visible Or Button300.Visible Or Button310.Visible Or Button301.Visible Or Button311.Visible Then
                    Button211.ImageIndex = 0 : AmountSelected -= CDbl(Button211.Text)
                End If
            Case "212"
                If Button202.Visible And Button222.Visible Or Button301.Visible Or Button311.Visible Then
                    Button212.ImageIndex = 0 : AmountSelected -= CDbl(Button212.Text)
                End If
            Case "200"
                ' Tags 200 to 202 and 220 to 222 have no side-neighbour test, so only 3 group
                ' buttons decide. The middle tag of each set, 201 or 221, is blocked by either of
                ' the two 3 group buttons it checks.
                If Button300.Visible Then
                    Button200.ImageIndex = 0 : AmountSelected -= CDbl(Button200.Text)
                End If
            Case "201"
                If Button300.Visible Or Button301.Visible Then
                    Button201.ImageIndex = 0 : AmountSelected -= CDbl(Button201.Text)
                End If
            Case "202"
                If Button301.Visible Then
                    Button202.ImageIndex = 0 : AmountSelected -= CDbl(Button202.Text)
                End If
            Case "220"
                If Button310.Visible Then
                    Button220.ImageIndex = 0 : AmountSelected -= CDbl(Button220.Text)
                End If
            Case "221"
                If Button310.Visible Or Button311.Visible Then
                    Button221.ImageIndex = 0 : AmountSelected -= CDbl(Button221.Text)
                End If
            Case "222"
                If Button311.Visible Then
                    Button222.ImageIndex = 0 : AmountSelected -= CDbl(Button222.Text)
                End If
            Case "300"
                ' All four 3 group tags depend on the single button 400, so while it is visible
                ' any of them passed in is reset.
                If Button400.Visible Then
                    Button300.ImageIndex = 0 : AmountSelected -= CDbl(Button300.Text)
                End If
            Case "301"
                If Button400.Visible Then
                    Button301.ImageIndex = 0 : AmountSelected -= CDbl(Button301.Text)
                End If
            Case "310"
                If Button400.Visible Then
                    Button310.ImageIndex = 0 : AmountSelected -= CDbl(Button310.Text)
                End If
            Case "311"
                If Button400.Visible Then
                    Button311.ImageIndex = 0 : AmountSelected -= CDbl(Button311.Text)
                End If
        End Select
        ' The total falls only when a Case fired and the button showed a value above zero. A Text
        ' of 0 still resets the image but leaves the total equal, so no sound plays. A negative
        ' Text would raise the total and also stay silent. Example: total 12, Button012 showing 5,
        ' the Case fires, the total becomes 7, and 7 < 12, so the sound branch runs.
        If AmountSelected < OldAmount Then
            ' In a SinglePlayer game the sound plays only when Turn is 0. Not applies to the whole
            ' comparison GameType = GameTypes.SinglePlayer.
            If SoundOn And (Turn = 0 Or Not GameType = GameTypes.SinglePlayer) Then
                ' Cuts off any clip still playing so that repeated calls restart the blocked sound
                ' from its beginning.
                My.Computer.Audio.Stop()
                ' Background mode returns at once, so the form keeps handling input while the clip
                ' plays. The file is looked up in a sound folder under the application's
                ' directory.
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\blocked.wav", AudioPlayMode.Background)
            End If
        End If
    End Sub

End Class
