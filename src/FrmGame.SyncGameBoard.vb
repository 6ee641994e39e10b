' Shows or hides each tile button on the game form according to a single status string with one
' character per button. SyncGameBoard reads that string position by position and sets one button's
' Visible flag from each character, so each call redraws which tiles appear from the string alone.
' The 88 positions follow the three digits of the button names in order: a 7-by-7 group named 0RC,
' then 5-by-5 (1RC), 3-by-3 (2RC), 2-by-2 (3RC) and the single Button400. Every button is assigned
' on every call, so no visibility from an earlier call carries over.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects tiles to hold 88 characters. Only a character equal to "Y" shows its button, and
    ''' anything else hides it. If the string is shorter than 88, every button past its end is
    ''' hidden, because Left and Mid return an empty string when the start lies beyond the length.
    ''' Characters after position 88 are never read.
    ''' </summary>
    Private Sub SyncGameBoard(ByVal tiles As String)

        ' Position 1 is read with Strings.Left and all later ones with Mid. Left(tiles, 1) and
        ' Mid(tiles, 1, 1) give the same first character, so the two forms do the same job here.
        If Strings.Left(tiles, 1) = "Y" Then
            Button000.Visible = True
        Else
            ' Both branches assign Visible explicitly, so a tile shown by an earlier call is
            ' hidden again when its character is no longer "Y".
            Button000.Visible = False
        End If
        ' Mid uses 1-based positions, so the nth button in the sequence reads the nth character.
        ' Button001 is the second button, so it reads position 2.
        If Mid(tiles, 2, 1) = "Y" Then
            Button001.Visible = True
        Else
            Button001.Visible = False
        End If
        If Mid(tiles, 3, 1) = "Y" Then
            Button002.Visible = True
        Else
            Button002.Visible = False
        End If
        If Mid(tiles, 4, 1) = "Y" Then
            Button003.Visible = True
        Else
            Button003.Visible = False
        End If
        If Mid(tiles, 5, 1) = "Y" Then
            Button004.Visible = True
        Else
            Button004.Visible = False
        End If
        If Mid(tiles, 6, 1) = "Y" Then
            Button005.Visible = True
        Else
            Button005.Visible = False
        End If
        If Mid(tiles, 7, 1) = "Y" Then
            Button006.Visible = True
        Else
            Button006.Visible = False
        End If
        ' Row 1 of the 7-by-7 group starts here. A button named 0RC reads position R*7+C+1, so
        ' Button010 reads 1*7+0+1 = 8.
        If Mid(tiles, 8, 1) = "Y" Then
            Button010.Visible = True
        Else
            Button010.Visible = False
        End If
        ' Inserting or removing a button anywhere shifts every later position by one. The code
        ' that builds the string and every branch below it must then change together.
        If Mid(tiles, 9, 1) = "Y" Then
            Button011.Visible = True
        Else
            Button011.Visible = False
        End If
        If Mid(tiles, 10, 1) = "Y" Then
            Button012.Visible = True
        Else
            Button012.Visible = False
        End If
        If Mid(tiles, 11, 1) = "Y" Then
            Button013.Visible = True
        Else
            Button013.Visible = False
        End If
        If Mid(tiles, 12, 1) = "Y" Then
            Button014.Visible = True
        Else
            Button014.Visible = False
        End If
        If Mid(tiles, 13, 1) = "Y" Then
            Button015.Visible = True
        Else
            Button015.Visible = False
        End If
        If Mid(tiles, 14, 1) = "Y" Then
            Button016.Visible = True
        Else
            Button016.Visible = False
        End If
        ' Row 2 of group 0 covers positions 15 to 21. For example, Button024 reads 2*7+4+1 = 19.
        If Mid(tiles, 15, 1) = "Y" Then
            Button020.Visible = True
        Else
            Button020.Visible = False
        End If
        If Mid(tiles, 16, 1) = "Y" Then
            Button021.Visible = True
        Else
            Button021.Visible = False
        End If
        If Mid(tiles, 17, 1) = "Y" Then
            Button022.Visible = True
        Else
            Button022.Visible = False
        End If
        If Mid(tiles, 18, 1) = "Y" Then
            Button023.Visible = True
        Else
            Button023.Visible = False
        End If
        If Mid(tiles, 19, 1) = "Y" Then
            Button024.Visible = True
        Else
            Button024.Visible = False
        End If
        If Mid(tiles, 20, 1) = "Y" Then
            Button025.Visible = True
        Else
            Button025.Visible = False
        End If
        If Mid(tiles, 21, 1) = "Y" Then
            Button026.Visible = True
        Else
            Button026.Visible = False
        End If
        ' Row 3 of group 0 covers positions 22 to 28, and Button036 at 3*7+6+1 = 28 ends it.
        If Mid(tiles, 22, 1) = "Y" Then
            Button030.Visible = True
        Else
            Button030.Visible = False
        End If
        If Mid(tiles, 23, 1) = "Y" Then
            Button031.Visible = True
        Else
            Button031.Visible = False
        End If
        If Mid(tiles, 24, 1) = "Y" Then
            Button032.Visible = True
        Else
            Button032.Visible = False
        End If
        If Mid(tiles, 25, 1) = "Y" Then
            Button033.Visible = True
        Else
            Button033.Visible = False
        End If
        If Mid(tiles, 26, 1) = "Y" Then
            Button034.Visible = True
        Else
            Button034.Visible = False
        End If
        If Mid(tiles, 27, 1) = "Y" Then
            Button035.Visible = True
        Else
            Button035.Visible = False
        End If
        If Mid(tiles, 28, 1) = "Y" Then
            Button036.Visible = True
        Else
            Button036.Visible = False
        End If
        ' Row 4 of group 0 covers positions 29 to 35.
        If Mid(tiles, 29, 1) = "Y" Then
            Button040.Visible = True
        Else
            Button040.Visible = False
        End If
        If Mid(tiles, 30, 1) = "Y" Then
            Button041.Visible = True
        Else
            Button041.Visible = False
        End If
        If Mid(tiles, 31, 1) = "Y" Then
            Button042.Visible = True
        Else
            Button042.Visible = False
        End If
        If Mid(tiles, 32, 1) = "Y" Then
            Button043.Visible = True
        Else
            Button043.Visible = False
        End If
        If Mid(tiles, 33, 1) = "Y" Then
            Button044.Visible = True
        Else
            Button044.Visible = False
        End If
        If Mid(tiles, 34, 1) = "Y" Then
            Button045.Visible = True
        Else
            Button045.Visible = False
        End If
        If Mid(tiles, 35, 1) = "Y" Then
            Button046.Visible = True
        Else
            Button046.Visible = False
        End If
        ' Row 5 of group 0 covers positions 36 to 42.
        If Mid(tiles, 36, 1) = "Y" Then
            Button050.Visible = True
        Else
            Button050.Visible = False
        End If
        If Mid(tiles, 37, 1) = "Y" Then
            Button051.Visible = True
        Else
            Button051.Visible = False
        End If
        If Mid(tiles, 38, 1) = "Y" Then
            Button052.Visible = True
        Else
            Button052.Visible = False
        End If
        If Mid(tiles, 39, 1) = "Y" Then
            Button053.Visible = True
        Else
            Button053.Visible = False
        End If
        If Mid(tiles, 40, 1) = "Y" Then
            Button054.Visible = True
        Else
            Button054.Visible = False
        End If
        If Mid(tiles, 41, 1) = "Y" Then
            Button055.Visible = True
        Else
            Button055.Visible = False
        End If
        If Mid(tiles, 42, 1) = "Y" Then
            Button056.Visible = True
        Else
            Button056.Visible = False
        End If
        ' The last row of group 0 covers positions 43 to 49. That finishes the 7*7 = 49 characters
        ' of the first group.
        If Mid(tiles, 43, 1) = "Y" Then
            Button060.Visible = True
        Else
            Button060.Visible = False
        End If
        If Mid(tiles, 44, 1) = "Y" Then
            Button061.Visible = True
        Else
            Button061.Visible = False
        End If
        If Mid(tiles, 45, 1) = "Y" Then
            Button062.Visible = True
        Else
            Button062.Visible = False
        End If
        If Mid(tiles, 46, 1) = "Y" Then
            Button063.Visible = True
        Else
            Button063.Visible = False
        End If
        If Mid(tiles, 47, 1) = "Y" Then
            Button064.Visible = True
        Else
            Button064.Visible = False
        End If
        If Mid(tiles, 48, 1) = "Y" Then
            Button065.Visible = True
        Else
            Button065.Visible = False
        End If
        If Mid(tiles, 49, 1) = "Y" Then
            Button066.Visible = True
        Else
            Button066.Visible = False
        End If
        ' Group 1 begins at position 50, right after the 49 characters of group 0. Its rows hold
        ' five buttons, and the digits run only 0 to 4, so Button1RC reads 50+R*5+C. For example,
        ' Button123 reads 50+10+3 = 63.
        If Mid(tiles, 50, 1) = "Y" Then
            Button100.Visible = True
        Else
            Button100.Visible = False
        End If
        If Mid(tiles, 51, 1) = "Y" Then
            Button101.Visible = True
        Else
            Button101.Visible = False
        End If
        If Mid(tiles, 52, 1) = "Y" Then
            Button102.Visible = True
        Else
            Button102.Visible = False
        End If
        If Mid(tiles, 53, 1) = "Y" Then
            Button103.Visible = True
        Else
            Button103.Visible = False
        End If
        If Mid(tiles, 54, 1) = "Y" Then
            Button104.Visible = True
        Else
            Button104.Visible = False
        End If
        ' Row 1 of group 1 covers positions 55 to 59. Button115 and Button116 have no positions
        ' because rows here stop at column 4.
        If Mid(tiles, 55, 1) = "Y" Then
            Button110.Visible = True
        Else
            Button110.Visible = False
        End If
        If Mid(tiles, 56, 1) = "Y" Then
            Button111.Visible = True
        Else
            Button111.Visible = False
        End If
        If Mid(tiles, 57, 1) = "Y" Then
            Button112.Visible = True
        Else
            Button112.Visible = False
        End If
        If Mid(tiles, 58, 1) = "Y" Then
            Button113.Visible = True
        Else
            Button113.Visible = False
        End If
        If Mid(tiles, 59, 1) = "Y" Then
            Button114.Visible = True
        Else
            Button114.Visible = False
        End If
        ' Row 2 of group 1 covers positions 60 to 64.
        If Mid(tiles, 60, 1) = "Y" Then
            Button120.Visible = True
        Else
            Button120.Visible = False
        End If
        If Mid(tiles, 61, 1) = "Y" Then
            Button121.Visible = True
        Else
            Button121.Visible = False
        End If
        If Mid(tiles, 62, 1) = "Y" Then
            Button122.Visible = True
        Else
            Button122.Visible = False
        End If
        If Mid(tiles, 63, 1) = "Y" Then
            Button123.Visible = True
        Else
            Button123.Visible = False
        End If
        If Mid(tiles, 64, 1) = "Y" Then
            Button124.Visible = True
        Else
            Button124.Visible = False
        End If
        ' Row 3 of group 1 covers positions 65 to 69.
        If Mid(tiles, 65, 1) = "Y" Then
            Button130.Visible = True
        Else
            Button130.Visible = False
        End If
        If Mid(tiles, 66, 1) = "Y" Then
            Button131.Visible = True
        Else
            Button131.Visible = False
        End If
        If Mid(tiles, 67, 1) = "Y" Then
            Button132.Visible = True
        Else
            Button132.Visible = False
        End If
        If Mid(tiles, 68, 1) = "Y" Then
            Button133.Visible = True
        Else
            Button133.Visible = False
        End If
        If Mid(tiles, 69, 1) = "Y" Then
            Button134.Visible = True
        Else
            Button134.Visible = False
        End If
        ' The last row of group 1 covers positions 70 to 74, ending that group's 25 characters.
        If Mid(tiles, 70, 1) = "Y" Then
            Button140.Visible = True
        Else
            Button140.Visible = False
        End If
        If Mid(tiles, 71, 1) = "Y" Then
            Button141.Visible = True
        Else
            Button141.Visible = False
        End If
        If Mid(tiles, 72, 1) = "Y" Then
            Button142.Visible = True
        Else
            Button142.Visible = False
        End If
        If Mid(tiles, 73, 1) = "Y" Then
            Button143.Visible = True
        Else
            Button143.Visible = False
        End If
        If Mid(tiles, 74, 1) = "Y" Then
            Button144.Visible = True
        Else
            Button144.Visible = False
        End If
        ' Group 2 starts at position 75, which is 50 + 25. Its rows hold three buttons, so
        ' Button2RC reads 75+R*3+C. For example, Button212 reads 75+3+2 = 80.
        If Mid(tiles, 75, 1) = "Y" Then
            Button200.Visible = True
        Else
            Button200.Visible = False
        End If
        If Mid(tiles, 76, 1) = "Y" Then
            Button201.Visible = True
        Else
            Button201.Visible = False
        End If
        If Mid(tiles, 77, 1) = "Y" Then
            Button202.Visible = True
        Else
            Button202.Visible = False
        End If
        ' Row 1 of group 2 covers positions 78 to 80.
        If Mid(tiles, 78, 1) = "Y" Then
            Button210.Visible = True
        Else
            Button210.Visible = False
        End If
        If Mid(tiles, 79, 1) = "Y" Then
            Button211.Visible = True
        Else
            Button211.Visible = False
        End If
        If Mid(tiles, 80, 1) = "Y" Then
            Button212.Visible = True
        Else
            Button212.Visible = False
        End If
        ' Row 2 of group 2 covers positions 81 to 83, completing that group's 9 characters.
        If Mid(tiles, 81, 1) = "Y" Then
            Button220.Visible = True
        Else
            Button220.Visible = False
        End If
        If Mid(tiles, 82, 1) = "Y" Then
            Button221.Visible = True
        Else
            Button221.Visible = False
        End If
        If Mid(tiles, 83, 1) = "Y" Then
            Button222.Visible = True
        Else
            Button222.Visible = False
        End If
        ' Group 3 starts at position 84, which is 75 + 9. Its rows hold two buttons, so Button3RC
        ' reads 84+R*2+C. For example, Button311 reads 84+2+1 = 87.
        If Mid(tiles, 84, 1) = "Y" Then
            Button300.Visible = True
        Else
            Button300.Visible = False
        End If
        If Mid(tiles, 85, 1) = "Y" Then
            Button301.Visible = True
        Else
            Button301.Visible = False
        End If
        ' Row 1 of group 3 covers positions 86 and 87.
        If Mid(tiles, 86, 1) = "Y" Then
            Button310.Visible = True
        Else
            Button310.Visible = False
        End If
        If Mid(tiles, 87, 1) = "Y" Then
            Button311.Visible = True
        Else
            Button311.Visible = False
        End If
        ' Position 88 is the last character read, and it drives the single group-4 button. The
        ' string must be at least 88 characters long for Button400 ever to be shown.
        If Mid(tiles, 88, 1) = "Y" Then
            Button400.Visible = True
        Else
            Button400.Visible = False
        End If

    End Sub
End Class
