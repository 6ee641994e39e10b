Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the signed point value of the tile whose button Tag equals the given string. A tile
    ''' showing image 0 scores its label as a positive number; any other face scores it as negative.
    ''' Only the buttons listed below are looked up. A button missing from this list scores 0 even
    ''' when its tag is passed in, so a new tile needs its own Case here.
    ''' </summary>
    Function TileValueByTag(ByVal tile As String) As Integer
        ' Starts at 0 because there is no Case Else. A tag that matches no button, or the "555"
        ' marker, falls through and returns this value.
        Dim TileValue As Integer = 0

        ' Case expressions are evaluated top to bottom, and each one reads a button's Tag at call
        ' time. If two buttons share a tag, the earlier one always wins. Every button reached
        ' before the match must have a non-Nothing Tag, because calling ToString on Nothing throws
        ' NullReferenceException. String matching follows the file's Option Compare setting, which
        ' is case-sensitive under the default Binary mode.
        Select Case tile

            ' Buttons 000 to 066 form a 7 by 7 group. The groups that follow are 5 by 5, 3 by 3, 2
            ' by 2 and a single button, 88 cases in all. Every case repeats the same sign rule on
            ' its own button.
            Case Button000.Tag.ToString
                ' The test is an exact match on 0, so ImageIndex -1 (no image assigned) and every
                ' index above 0 take the negative branch. For example, label "7" gives 7 at index
                ' 0 and -7 at index 1 or -1.
                If Button000.ImageIndex = 0 Then
                    ' Adding the label to the integer 0 makes Visual Basic convert the label text
                    ' to Double, which relies on Option Strict being Off. The Double result is
                    ' then narrowed to Integer using banker's rounding, so "2.5" gives 2 and "3.5"
                    ' gives 4. An empty or non-numeric label throws InvalidCastException rather
                    ' than returning 0. Parsing uses the current culture's number format.
                    TileValue = 0 + Button000.Text
                Else
                    ' Subtracting from 0 negates the converted label and follows the same
                    ' conversion, rounding and exception rules as the positive branch. A label of
                    ' "0" gives 0 on either face.
                    TileValue = 0 - Button000.Text
                End If

            ' Button001 is the second Case, so its Tag is read only after Button000's Tag fails to
            ' match. The Select walks 000 to 006 before 010, unlike the Handles list of
            ' Button_Click, where 010 follows 000.
            Case Button001.Tag.ToString
                If Button001.ImageIndex = 0 Then
                    ' Worked example: Text "12" with ImageIndex 0 returns 12, and the same Text
                    ' returns -12 once the button shows any other face.
                    TileValue = 0 + Button001.Text
                Else
                    ' A label that already carries a minus sign is negated again: Text "-3" gives
                    ' 3 on this branch and -3 on the face-0 branch.
                    TileValue = 0 - Button001.Text
                End If

            ' Each Tag is compared as the string its ToString returns, so a Tag holding the
            ' Integer 5 matches a tile argument of "5".
            Case Button002.Tag.ToString
                If Button002.ImageIndex = 0 Then
                    ' The magnitude comes only from Text and the sign only from ImageIndex, so a
                    ' label "9" can yield 9 or -9 and nothing else.
                    TileValue = 0 + Button002.Text
                Else
                    TileValue = 0 - Button002.Text
                End If

            ' Select Case stops at the first Case that matches, so once Button003 matches, none of
            ' the later Tag expressions are evaluated in this call.
            Case Button003.Tag.ToString
                If Button003.ImageIndex = 0 Then
                    ' Text and ImageIndex are read when the function runs, not stored, so changing
                    ' a tile's face between two calls flips the sign of the second result.
                    TileValue = 0 + Button003.Text
                Else
                    ' Rounding on this branch, worked: Text "2.5" becomes -2.5 and narrows to -2,
                    ' since a tie goes to the even neighbour.
                    TileValue = 0 - Button003.Text
                End If

            ' Matching compares the tile argument with Tags only, so renaming Button004 leaves
            ' this lookup unchanged, while editing its Tag moves or breaks the match.
            Case Button004.Tag.ToString
                If Button004.ImageIndex = 0 Then
                    TileValue = 0 + Button004.Text
                Else
                    ' A fraction below one half vanishes on either face: Text "0.4" gives 0 here
                    ' as well as on the face-0 branch.
                    TileValue = 0 - Button004.Text
                End If

            Case Button005.Tag.ToString
                If Button005.ImageIndex = 0 Then
                    ' Text "2147483648" is above the Integer range, so narrowing fails and this
                    ' branch throws OverflowException instead of returning a value.
                    TileValue = 0 + Button005.Text
                Else
                    ' The negative branch has a limit shifted by one: Text "2147483648" gives
                    ' -2147483648, which fits, while Text "-2147483648" gives 2147483648 and
                    ' throws OverflowException.
                    TileValue = 0 - Button005.Text
                End If

            ' Button006 is the seventh Case and closes the run of names beginning Button00; the
            ' next Case opens the run beginning Button01.
            Case Button006.Tag.ToString
                If Button006.ImageIndex = 0 Then
                    TileValue = 0 + Button006.Text
                Else
                    TileValue = 0 - Button006.Text
                End If

            ' A tile argument of Nothing compares equal to an empty string in Visual Basic, so it
            ' matches the first Case whose Tag text is empty rather than falling through to 0.
            Case Button010.Tag.ToString
                If Button010.ImageIndex = 0 Then
                    ' Worked example: Text "1.5" gives 2 here and -2 on the other branch, the tie
                    ' again rounding to the even neighbour.
                    TileValue = 0 + Button010.Text
                Else
                    TileValue = 0 - Button010.Text
                End If

            Case Button011.Tag.ToString
                If Button011.ImageIndex = 0 Then
                    ' Each branch overwrites the starting 0, and TileValue is local, so the result
                    ' reflects only the matched button and nothing carries over from an earlier
                    ' call.
                    TileValue = 0 + Button011.Text
                Else
                    TileValue = 0 - Button011.Text
                End If

            ' Under Binary comparison the match is exact on the whole string, so a tile argument
            ' with a leading or trailing space, such as " 5", never equals a Tag of "5".
            Case Button012.Tag.ToString
                If Button012.ImageIndex = 0 Then
                    TileValue = 0 + Button012.Text
                Else
                    TileValue = 0 - Button012.Text
                End If

            Case Button013.Tag.ToString
                If Button013.ImageIndex = 0 Then
                    TileValue = 0 + Button013.Text
                Else
                    ' Nothing in this function catches the conversion exceptions, so a bad label
                    ' on the matched button propagates out to whoever called TileValueByTag.
                    TileValue = 0 - Button013.Text
                End If

            Case Button014.Tag.ToString
                If Button014.ImageIndex = 0 Then
                    TileValue = 0 + Button014.Text
                Else
                    TileValue = 0 - Button014.Text
                End If

            Case Button015.Tag.ToString
                If Button015.ImageIndex = 0 Then
                    TileValue = 0 + Button015.Text
                Else
                    TileValue = 0 - Button015.Text
                End If

            Case Button016.Tag.ToString
                ' Worked example: Text "20" returns 20 when the tile shows image 0 and -20 for any
                ' other face.
                If Button016.ImageIndex = 0 Then
                    TileValue = 0 + Button016.Text
                Else
                    TileValue = 0 - Button016.Text
                End If

            ' Button020 is the fifteenth Case; a lookup of its tag performs fifteen Tag reads and
            ' string comparisons before this branch runs.
            Case Button020.Tag.ToString
                If Button020.ImageIndex = 0 Then
                    TileValue = 0 + Button020.Text
                Else
                    TileValue = 0 - Button020.Text
                End If

            Case Button021.Tag.ToString
                If Button021.ImageIndex = 0 Then
                    TileValue = 0 + Button021.Text
                Else
                    TileValue = 0 - Button021.Text
                End If

            Case Button022.Tag.ToString
                If Button022.ImageIndex = 0 Then
                    TileValue = 0 + Button022.Text
                Else
                    TileValue = 0 - Button022.Text
                End If

            Case Button023.Tag.ToString
                If Button023.ImageIndex = 0 Then
                    TileValue = 0 + Button023.Text
                Else
                    TileValue = 0 - Button023.Text
                End If

            ' Only the matched button's Text is converted; the labels of all other buttons are
            ' never parsed during this call, so a non-numeric label elsewhere does not affect the
            ' result.
            Case Button024.Tag.ToString
                If Button024.ImageIndex = 0 Then
                    TileValue = 0 + Button024.Text
                Else
                    TileValue = 0 - Button024.Text
                End If

            Case Button025.Tag.ToString
                If Button025.ImageIndex = 0 Then
                    TileValue = 0 + Button025.Text
                Else
                    TileValue = 0 - Button025.Text
                End If

            Case Button026.Tag.ToString
                If Button026.ImageIndex = 0 Then
                    TileValue = 0 + Button026.Text
                Else
                    TileValue = 0 - Button026.Text
                End If

            ' Button030 is the twenty-second Case and opens the fourth run of seven names in the
            ' first group.
            Case Button030.Tag.ToString
                If Button030.ImageIndex = 0 Then
                    TileValue = 0 + Button030.Text
                Else
                    TileValue = 0 - Button030.Text
                End If

            Case Button031.Tag.ToString
                If Button031.ImageIndex = 0 Then
                    TileValue = 0 + Button031.Text
                Else
                    TileValue = 0 - Button031.Text
                End If

            Case Button032.Tag.ToString
                If Button032.ImageIndex = 0 Then
                    TileValue = 0 + Button032.Text
                Else
                    TileValue = 0 - Button032.Text
                End If

            Case Button033.Tag.ToString
                If Button033.ImageIndex = 0 Then
                    ' Worked example: Text "40" at ImageIndex 0 returns 40; if the face is later
                    ' changed to index 2, the same call returns -40.
                    TileValue = 0 + Button033.Text
                Else
                    TileValue = 0 - Button033.Text
                End If

            Case Button034.Tag.ToString
                If Button034.ImageIndex = 0 Then
                    TileValue = 0 + Button034.Text
                Else
                    TileValue = 0 - Button034.Text
                End If

            Case Button035.Tag.ToString
                If Button035.ImageIndex = 0 Then
                    TileValue = 0 + Button035.Text
                Else
                    TileValue = 0 - Button035.Text
                End If

            Case Button036.Tag.ToString
                If Button036.ImageIndex = 0 Then
                    TileValue = 0 + Button036.Text
                Else
                    TileValue = 0 - Button036.Text
                End If

            ' Button040 is the twenty-ninth Case, so every Tag from Button000 through Button036
            ' has been read and compared before this one.
            Case Button040.Tag.ToString
                If Button040.ImageIndex = 0 Then
                    TileValue = 0 + Button040.Text
                Else
                    TileValue = 0 - Button040.Text
                End If

            Case Button041.Tag.ToString
                If Button041.ImageIndex = 0 Then
                    TileValue = 0 + Button041.Text
                Else
                    TileValue = 0 - Button041.Text
                End If

            Case Button042.Tag.ToString
                If Button042.ImageIndex = 0 Then
                    TileValue = 0 + Button042.Text
                Else
                    TileValue = 0 - Button042.Text
                End If

            Case Button043.Tag.ToString
                If Button043.ImageIndex = 0 Then
                    TileValue = 0 + Button043.Text
                Else
                    TileValue = 0 - Button043.Text
                End If

            Case Button044.Tag.ToString
                If Button044.ImageIndex = 0 Then
                    TileValue = 0 + Button044.Text
                Else
                    ' A label of "-0" converts to zero, so both branches return 0 for it.
                    TileValue = 0 - Button044.Text
                End If

            Case Button045.Tag.ToString
                If Button045.ImageIndex = 0 Then
                    TileValue = 0 + Button045.Text
                Else
                    TileValue = 0 - Button045.Text
                End If

            Case Button046.Tag.ToString
                If Button046.ImageIndex = 0 Then
                    TileValue = 0 + Button046.Text
                Else
                    TileValue = 0 - Button046.Text
                End If

            Case Button050.Tag.ToString
                If Button050.ImageIndex = 0 Then
                    ' Worked example: Text "4.5" gives 4 here and -4 on the other branch, since 4
                    ' is the even neighbour of that tie.
                    TileValue = 0 + Button050.Text
                Else
                    TileValue = 0 - Button050.Text
                End If

            Case Button051.Tag.ToString
                If Button051.ImageIndex = 0 Then
                    TileValue = 0 + Button051.Text
                Else
                    TileValue = 0 - Button051.Text
                End If

            Case Button052.Tag.ToString
                If Button052.ImageIndex = 0 Then
                    TileValue = 0 + Button052.Text
                Else
                    TileValue = 0 - Button052.Text
                End If

            Case Button053.Tag.ToString
                If Button053.ImageIndex = 0 Then
                    TileValue = 0 + Button053.Text
                Else
                    TileValue = 0 - Button053.Text
                End If

            Case Button054.Tag.ToString
                If Button054.ImageIndex = 0 Then
                    TileValue = 0 + Button054.Text
                Else
                    ' Text "7.5" becomes -7.5 here and narrows to -8, because the even neighbour
                    ' of that tie lies away from zero.
                    TileValue = 0 - Button054.Text
                End If

            Case Button055.Tag.ToString
                If Button055.ImageIndex = 0 Then
                    TileValue = 0 + Button055.Text
                Else
                    TileValue = 0 - Button055.Text
                End If

            Case Button056.Tag.ToString
                If Button056.ImageIndex = 0 Then
                    TileValue = 0 + Button056.Text
                Else
                    TileValue = 0 - Button056.Text
                End If

            ' Button060 is the forty-third Case and opens the last run of seven names in the first
            ' group.
            Case Button060.Tag.ToString
                If Button060.ImageIndex = 0 Then
                    TileValue = 0 + Button060.Text
                Else
                    TileValue = 0 - Button060.Text
                End If

            Case Button061.Tag.ToString
                If Button061.ImageIndex = 0 Then
                    TileValue = 0 + Button061.Text
                Else
                    TileValue = 0 - Button061.Text
                End If

            Case Button062.Tag.ToString
                If Button062.ImageIndex = 0 Then
                    TileValue = 0 + Button062.Text
                Else
                    TileValue = 0 - Button062.Text
                End If

            Case Button063.Tag.ToString
                If Button063.ImageIndex = 0 Then
                    TileValue = 0 + Button063.Text
                Else
                    TileValue = 0 - Button063.Text
                End If

            Case Button064.Tag.ToString
                If Button064.ImageIndex = 0 Then
                    TileValue = 0 + Button064.Text
                Else
                    TileValue = 0 - Button064.Text
                End If

            Case Button065.Tag.ToString
                If Button065.ImageIndex = 0 Then
                    TileValue = 0 + Button065.Text
                Else
                    TileValue = 0 - Button065.Text
                End If

            ' Button066 is the forty-ninth and last Case of the first group; a tag found only in
            ' the later groups is compared against all 49 of these Tags first.
            Case Button066.Tag.ToString
                If Button066.ImageIndex = 0 Then
                    TileValue = 0 + Button066.Text
                Else
                    TileValue = 0 - Button066.Text
                End If

            ' Buttons 100 to 144 form the 5 by 5 group. They are matched only after all 49 buttons
            ' of the first group have been checked, so a tag duplicated from that group never
            ' reaches these cases.
            Case Button100.Tag.ToString
                ' Button100 is the fiftieth Case and the first of the 25 names whose middle and
                ' last digits run from 0 to 4.
                If Button100.ImageIndex = 0 Then
                    TileValue = 0 + Button100.Text
                Else
                    TileValue = 0 - Button100.Text
                End If

            Case Button101.Tag.ToString
                If Button101.ImageIndex = 0 Then
                    TileValue = 0 + Button101.Text
                Else
                    TileValue = 0 - Button101.Text
                End If

            Case Button102.Tag.ToString
                If Button102.ImageIndex = 0 Then
                    TileValue = 0 + Button102.Text
                Else
                    TileValue = 0 - Button102.Text
                End If

            Case Button103.Tag.ToString
                If Button103.ImageIndex = 0 Then
                    TileValue = 0 + Button103.Text
                Else
                    TileValue = 0 - Button103.Text
                End If

            Case Button104.Tag.ToString
                If Button104.ImageIndex = 0 Then
                    TileValue = 0 + Button104.Text
                Else
                    TileValue = 0 - Button104.Text
                End If

            ' Button110 is the fifty-fifth Case; each run in this group holds five names, so the
            ' middle digit rises after every fifth Case.
            Case Button110.Tag.ToString
                If Button110.ImageIndex = 0 Then
                    ' Worked example: Text "5" at face 0 returns 5 and at any other face returns
                    ' -5; the group a button sits in makes no difference to its value.
                    TileValue = 0 + Button110.Text
                Else
                    TileValue = 0 - Button110.Text
                End If

            Case Button111.Tag.ToString
                If Button111.ImageIndex = 0 Then
                    TileValue = 0 + Button111.Text
                Else
                    TileValue = 0 - Button111.Text
                End If

            Case Button112.Tag.ToString
                If Button112.ImageIndex = 0 Then
                    TileValue = 0 + Button112.Text
                Else
                    TileValue = 0 - Button112.Text
                End If

            Case Button113.Tag.ToString
                If Button113.ImageIndex = 0 Then
                    TileValue = 0 + Button113.Text
                Else
                    TileValue = 0 - Button113.Text
                End If

            Case Button114.Tag.ToString
                If Button114.ImageIndex = 0 Then
                    TileValue = 0 + Button114.Text
                Else
                    TileValue = 0 - Button114.Text
                End If

            ' Button120 is the sixtieth Case; like every Case it is compared with the tile
            ' argument only after the Tags of all earlier buttons have been turned into strings.
            Case Button120.Tag.ToString
                If Button120.ImageIndex = 0 Then
                    TileValue = 0 + Button120.Text
                Else
                    TileValue = 0 - Button120.Text
                End If

            Case Button121.Tag.ToString
                If Button121.ImageIndex = 0 Then
                    TileValue = 0 + Button121.Text
                Else
                    TileValue = 0 - Button121.Text
                End If

            Case Button122.Tag.ToString
                If Button122.ImageIndex = 0 Then
                    TileValue = 0 + Button122.Text
                Else
                    TileValue = 0 - Button122.Text
                End If

            Case Button123.Tag.ToString
                If Button123.ImageIndex = 0 Then
                    TileValue = 0 + Button123.Text
                Else
                    TileValue = 0 - Button123.Text
                End If

            Case Button124.Tag.ToString
                If Button124.ImageIndex = 0 Then
                    TileValue = 0 + Button124.Text
                Else
                    TileValue = 0 - Button124.Text
                End If

            ' Button130 is the sixty-fifth Case and opens the fourth run of five names in this
            ' group.
            Case Button130.Tag.ToString
                If Button130.ImageIndex = 0 Then
                    TileValue = 0 + Button130.Text
                Else
                    TileValue = 0 - Button130.Text
                End If

            Case Button131.Tag.ToString
                If Button131.ImageIndex = 0 Then
                    TileValue = 0 + Button131.Text
                Else
                    TileValue = 0 - Button131.Text
                End If

            Case Button132.Tag.ToString
                If Button132.ImageIndex = 0 Then
                    TileValue = 0 + Button132.Text
                Else
                    TileValue = 0 - Button132.Text
                End If

            Case Button133.Tag.ToString
                If Button133.ImageIndex = 0 Then
                    TileValue = 0 + Button133.Text
                Else
                    TileValue = 0 - Button133.Text
                End If

            Case Button134.Tag.ToString
                If Button134.ImageIndex = 0 Then
                    TileValue = 0 + Button134.Text
                Else
                    TileValue = 0 - Button134.Text
                End If

            ' Button140 is the seventieth Case and opens the last run of five in this group.
            Case Button140.Tag.ToString
                If Button140.ImageIndex = 0 Then
                    TileValue = 0 + Button140.Text
                Else
                    TileValue = 0 - Button140.Text
                End If

            Case Button141.Tag.ToString
                If Button141.ImageIndex = 0 Then
                    TileValue = 0 + Button141.Text
                Else
                    TileValue = 0 - Button141.Text
                End If

            Case Button142.Tag.ToString
                If Button142.ImageIndex = 0 Then
                    ' Text "10.5" gives 10 on face 0, because 10 is the even neighbour of that
                    ' tie; the other branch gives -10.
                    TileValue = 0 + Button142.Text
                Else
                    TileValue = 0 - Button142.Text
                End If

            Case Button143.Tag.ToString
                If Button143.ImageIndex = 0 Then
                    TileValue = 0 + Button143.Text
                Else
                    TileValue = 0 - Button143.Text
                End If

            ' Button144 is the seventy-fourth Case and closes the 5 by 5 group, so 74 Tags have
            ' been compared once a lookup gets past it.
            Case Button144.Tag.ToString
                If Button144.ImageIndex = 0 Then
                    TileValue = 0 + Button144.Text
                Else
                    ' An unmatched tag and a matched tile labelled "0" both return 0, so a caller
                    ' cannot tell those two cases apart from the result alone.
                    TileValue = 0 - Button144.Text
                End If

            ' Buttons 200 to 222 form the 3 by 3 group and follow the same sign rule as the groups
            ' above.
            Case Button200.Tag.ToString
                ' Button200 is the seventy-fifth Case and begins the nine names whose last two
                ' digits run from 0 to 2.
                If Button200.ImageIndex = 0 Then
                    TileValue = 0 + Button200.Text
                Else
                    TileValue = 0 - Button200.Text
                End If

            Case Button201.Tag.ToString
                If Button201.ImageIndex = 0 Then
                    TileValue = 0 + Button201.Text
                Else
                    TileValue = 0 - Button201.Text
                End If

            Case Button202.Tag.ToString
                If Button202.ImageIndex = 0 Then
                    ' Text "-1.5" on this branch becomes 1.5 and narrows to 2.
                    TileValue = 0 + Button202.Text
                Else
                    TileValue = 0 - Button202.Text
                End If

            Case Button210.Tag.ToString
                If Button210.ImageIndex = 0 Then
                    TileValue = 0 + Button210.Text
                Else
                    TileValue = 0 - Button210.Text
                End If

            ' Button211 is the seventy-ninth Case, the fifth of the nine in this group.
            Case Button211.Tag.ToString
                If Button211.ImageIndex = 0 Then
                    ' Reassigning a Tag at run time takes effect on the next call, because every
                    ' Case expression reads its Tag afresh instead of using a stored table.
                    TileValue = 0 + Button211.Text
                Else
                    TileValue = 0 - Button211.Text
                End If

            Case Button212.Tag.ToString
                If Button212.ImageIndex = 0 Then
                    TileValue = 0 + Button212.Text
                Else
                    TileValue = 0 - Button212.Text
                End If

            Case Button220.Tag.ToString
                If Button220.ImageIndex = 0 Then
                    TileValue = 0 + Button220.Text
                Else
                    TileValue = 0 - Button220.Text
                End If

            Case Button221.Tag.ToString
                If Button221.ImageIndex = 0 Then
                    TileValue = 0 + Button221.Text
                Else
                    TileValue = 0 - Button221.Text
                End If

            ' Button222 is the eighty-third Case and the last of the 3 by 3 group.
            Case Button222.Tag.ToString
                If Button222.ImageIndex = 0 Then
                    TileValue = 0 + Button222.Text
                Else
                    TileValue = 0 - Button222.Text
                End If

            ' Buttons 300 to 311 form the 2 by 2 group and follow the same sign rule.
            Case Button300.Tag.ToString
                ' Button300 is the eighty-fourth Case; its group has only four names, with last
                ' two digits 0 or 1.
                If Button300.ImageIndex = 0 Then
                    TileValue = 0 + Button300.Text
                Else
                    ' Worked example: Text "6" on a non-zero face returns -6, the same rule as in
                    ' the larger groups.
                    TileValue = 0 - Button300.Text
                End If

            Case Button301.Tag.ToString
                If Button301.ImageIndex = 0 Then
                    ' A label with more digits than Integer allows overflows here just as in the
                    ' first group, so every tile needs a label within the Integer range.
                    TileValue = 0 + Button301.Text
                Else
                    TileValue = 0 - Button301.Text
                End If

            ' Button310 is the eighty-sixth Case, reached only after Button300 and Button301 in
            ' this group fail to match.
            Case Button310.Tag.ToString
                If Button310.ImageIndex = 0 Then
                    TileValue = 0 + Button310.Text
                Else
                    TileValue = 0 - Button310.Text
                End If

            ' Button311 is the eighty-seventh Case and the last of the 2 by 2 group.
            Case Button311.Tag.ToString
                If Button311.ImageIndex = 0 Then
                    TileValue = 0 + Button311.Text
                Else
                    TileValue = 0 - Button311.Text
                End If

            ' Button400 is the single button of the last group.
            Case Button400.Tag.ToString
                ' Button400 is the eighty-eighth and final button Case, so a lookup of its tag
                ' reads and compares every one of the 88 Tags.
                If Button400.ImageIndex = 0 Then
                    TileValue = 0 + Button400.Text
                Else
                    ' Worked example: Text "3" here returns -3 unless ImageIndex is exactly 0,
                    ' when it returns 3.
                    TileValue = 0 - Button400.Text
                End If

            ' The empty marker is checked only after every button. A button whose Tag is "555"
            ' would match first and score its label instead of 0. Returning 0 here gives the same
            ' result as the unmatched fall-through; it just names the case explicitly.
            Case "555"
                ' Reaching this Case means all 88 Tag expressions above were evaluated without
                ' throwing and none equalled the tile argument.
                TileValue = 0

        End Select
        ' The result is 0 or a whole number whose sign depends on the face shown. When no case
        ' matches, it stays at the value set before the Select Case.
        Return TileValue
    End Function

End Class
