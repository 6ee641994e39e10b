' Clears the tiles the player has temporarily chosen and reports whether the board is now empty.
' RemoveTiles goes through the 88 tile buttons in a fixed order. For each one showing image 1, it
' switches the button to image 0, hides it and appends its three-character code to the shared
' TileTags string through AddToTileTags. A second pass then reads the Visible state of the same 88
' buttons and returns True only if none is still visible. TileTags is rebuilt from empty on each
' call, so after RemoveTiles returns it lists exactly the codes removed by that call.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

#Region "Tile Tagging"

    ''' <summary>
    ''' The work runs in two passes with a fixed order: removal first, then the emptiness test, so
    ''' tiles hidden in this same call already count as gone. The result is True only when every one
    ''' of the 88 buttons reads as not visible, including those hidden by earlier calls, since
    ''' nothing here sets Visible back to True. A button whose image is anything other than 1 is
    ''' left exactly as it was, whether it is shown or hidden.
    ''' </summary>
    Private Function RemoveTiles() As Boolean
        '<summary>Remove Tiles from the grid that are temporarily chosen</summary>

        'Clear TileTages from TileTag String
        TileTags = ""

        'BUTTON000
        '   Button000.ImageIndex use==> The image 1 is only used for temporary selection of tile, image 0 is for cleared tiles
        '   Button000.Visible use==> A chosen tile is hidden from the user
        If Button000.ImageIndex = 1 Then
            ' Resetting the image as well as hiding the button makes the ImageIndex = 1 test above
            ' fail from now on. A repeated call therefore neither re-hides this tile nor adds its
            ' code to TileTags a second time, so a code never appears twice in the string.
            Button000.ImageIndex = 0
            Button000.Visible = False
            ' TileTags was emptied just before this first block, so it starts from nothing here,
            ' and a call with no chosen tiles leaves it as the empty string. Codes are appended in
            ' this fixed block order, not in the order the player picked them: with Button110
            ' picked before Button003, TileTags still ends as "003110", six characters for two
            ' tiles.
            AddToTileTags("000")
        End If

        'BUTTON001
        If Button001.ImageIndex = 1 Then
            ' Each block is independent of the others, so the set of tiles removed equals the set
            ' showing image 1 when the call starts. Nothing here checks how many are chosen or
            ' whether they match, so one, two or any larger number are all removed in a single
            ' call.
            Button001.ImageIndex = 0
            Button001.Visible = False
            AddToTileTags("001")
        End If

        'BUTTON002
        If Button002.ImageIndex = 1 Then
            Button002.ImageIndex = 0
            Button002.Visible = False
            AddToTileTags("002")
        End If

        'BUTTON003
        If Button003.ImageIndex = 1 Then
            Button003.ImageIndex = 0
            Button003.Visible = False
            AddToTileTags("003")
        End If

        'BUTTON004
        If Button004.ImageIndex = 1 Then
            Button004.ImageIndex = 0
            Button004.Visible = False
            AddToTileTags("004")
        End If

        'BUTTON005
        If Button005.ImageIndex = 1 Then
            Button005.ImageIndex = 0
            Button005.Visible = False
            AddToTileTags("005")
        End If

        'BUTTON006
        If Button006.ImageIndex = 1 Then
            Button006.ImageIndex = 0
            Button006.Visible = False
            AddToTileTags("006")
        End If

        'BUTTON010
        If Button010.ImageIndex = 1 Then
            ' Each code is the three digits of the button's own name. For a first digit of 0, the
            ' second and third digits each run from 0 to 6, giving the 49 buttons 000 to 066. No
            ' other combination with a leading 0 appears in either pass.
            Button010.ImageIndex = 0
            Button010.Visible = False
            AddToTileTags("010")
        End If

        'BUTTON011
        If Button011.ImageIndex = 1 Then
            Button011.ImageIndex = 0
            Button011.Visible = False
            AddToTileTags("011")
        End If

        'BUTTON012
        If Button012.ImageIndex = 1 Then
            Button012.ImageIndex = 0
            Button012.Visible = False
            AddToTileTags("012")
        End If

        'BUTTON013
        If Button013.ImageIndex = 1 Then
            Button013.ImageIndex = 0
            Button013.Visible = False
            AddToTileTags("013")
        End If

        'BUTTON014
        If Button014.ImageIndex = 1 Then
            Button014.ImageIndex = 0
            Button014.Visible = False
            AddToTileTags("014")
        End If

        'BUTTON015
        If Button015.ImageIndex = 1 Then
            Button015.ImageIndex = 0
            Button015.Visible = False
            AddToTileTags("015")
        End If

        'BUTTON016
        If Button016.ImageIndex = 1 Then
            Button016.ImageIndex = 0
            Button016.Visible = False
            AddToTileTags("016")
        End If

        'BUTTON020
        If Button020.ImageIndex = 1 Then
            Button020.ImageIndex = 0
            Button020.Visible = False
            AddToTileTags("020")
        End If

        'BUTTON021
        If Button021.ImageIndex = 1 Then
            Button021.ImageIndex = 0
            Button021.Visible = False
            AddToTileTags("021")
        End If

        'BUTTON022
        If Button022.ImageIndex = 1 Then
            Button022.ImageIndex = 0
            Button022.Visible = False
            AddToTileTags("022")
        End If

        'BUTTON023
        If Button023.ImageIndex = 1 Then
            Button023.ImageIndex = 0
            Button023.Visible = False
            AddToTileTags("023")
        End If

        'BUTTON024
        If Button024.ImageIndex = 1 Then
            Button024.ImageIndex = 0
            Button024.Visible = False
            AddToTileTags("024")
        End If

        'BUTTON025
        If Button025.ImageIndex = 1 Then
            Button025.ImageIndex = 0
            Button025.Visible = False
            AddToTileTags("025")
        End If

        'BUTTON026
        If Button026.ImageIndex = 1 Then
            Button026.ImageIndex = 0
            Button026.Visible = False
            AddToTileTags("026")
        End If

        'BUTTON030
        If Button030.ImageIndex = 1 Then
            ' The hide, reset and tag steps inside a block can run in any order among themselves,
            ' because none reads what another writes. The block as a whole must still come before
            ' the visibility checks further down, or a tile chosen now would make this call return
            ' False.
            Button030.ImageIndex = 0
            Button030.Visible = False
            AddToTileTags("030")
        End If

        'BUTTON031
        If Button031.ImageIndex = 1 Then
            Button031.ImageIndex = 0
            Button031.Visible = False
            AddToTileTags("031")
        End If

        'BUTTON032
        If Button032.ImageIndex = 1 Then
            Button032.ImageIndex = 0
            Button032.Visible = False
            AddToTileTags("032")
        End If

        'BUTTON033
        If Button033.ImageIndex = 1 Then
            Button033.ImageIndex = 0
            Button033.Visible = False
            AddToTileTags("033")
        End If

        'BUTTON034
        If Button034.ImageIndex = 1 Then
            Button034.ImageIndex = 0
            Button034.Visible = False
            AddToTileTags("034")
        End If

        'BUTTON035
        If Button035.ImageIndex = 1 Then
            Button035.ImageIndex = 0
            Button035.Visible = False
            AddToTileTags("035")
        End If

        'BUTTON036
        If Button036.ImageIndex = 1 Then
            Button036.ImageIndex = 0
            Button036.Visible = False
            AddToTileTags("036")
        End If

        'BUTTON040
        If Button040.ImageIndex = 1 Then
            Button040.ImageIndex = 0
            Button040.Visible = False
            AddToTileTags("040")
        End If

        'BUTTON041
        If Button041.ImageIndex = 1 Then
            Button041.ImageIndex = 0
            Button041.Visible = False
            AddToTileTags("041")
        End If

        'BUTTON042
        If Button042.ImageIndex = 1 Then
            Button042.ImageIndex = 0
            Button042.Visible = False
            AddToTileTags("042")
        End If

        'BUTTON043
        If Button043.ImageIndex = 1 Then
            Button043.ImageIndex = 0
            Button043.Visible = False
            AddToTileTags("043")
        End If

        'BUTTON044
        If Button044.ImageIndex = 1 Then
            Button044.ImageIndex = 0
            Button044.Visible = False
            AddToTileTags("044")
        End If

        'BUTTON045
        If Button045.ImageIndex = 1 Then
            Button045.ImageIndex = 0
            Button045.Visible = False
            AddToTileTags("045")
        End If

        'BUTTON046
        If Button046.ImageIndex = 1 Then
            Button046.ImageIndex = 0
            Button046.Visible = False
            AddToTileTags("046")
        End If

        'BUTTON050
        If Button050.ImageIndex = 1 Then
            Button050.ImageIndex = 0
            Button050.Visible = False
            AddToTileTags("050")
        End If

        'BUTTON051
        If Button051.ImageIndex = 1 Then
            Button051.ImageIndex = 0
            Button051.Visible = False
            AddToTileTags("051")
        End If

        'BUTTON052
        If Button052.ImageIndex = 1 Then
            Button052.ImageIndex = 0
            Button052.Visible = False
            AddToTileTags("052")
        End If

        'BUTTON053
        If Button053.ImageIndex = 1 Then
            Button053.ImageIndex = 0
            Button053.Visible = False
            AddToTileTags("053")
        End If

        'BUTTON054
        If Button054.ImageIndex = 1 Then
            Button054.ImageIndex = 0
            Button054.Visible = False
            AddToTileTags("054")
        End If

        'BUTTON055
        If Button055.ImageIndex = 1 Then
            Button055.ImageIndex = 0
            Button055.Visible = False
            AddToTileTags("055")
        End If

        'BUTTON056
        If Button056.ImageIndex = 1 Then
            Button056.ImageIndex = 0
            Button056.Visible = False
            AddToTileTags("056")
        End If

        'BUTTON060
        If Button060.ImageIndex = 1 Then
            ' This row closes the first-digit-0 group. From here on, every button between 000 and
            ' 066 that showed image 1 at the start is hidden and its code is in TileTags.
            Button060.ImageIndex = 0
            Button060.Visible = False
            AddToTileTags("060")
        End If

        'BUTTON061
        If Button061.ImageIndex = 1 Then
            Button061.ImageIndex = 0
            Button061.Visible = False
            AddToTileTags("061")
        End If

        'BUTTON062
        If Button062.ImageIndex = 1 Then
            Button062.ImageIndex = 0
            Button062.Visible = False
            AddToTileTags("062")
        End If

        'BUTTON063
        If Button063.ImageIndex = 1 Then
            Button063.ImageIndex = 0
            Button063.Visible = False
            AddToTileTags("063")
        End If

        'BUTTON064
        If Button064.ImageIndex = 1 Then
            Button064.ImageIndex = 0
            Button064.Visible = False
            AddToTileTags("064")
        End If

        'BUTTON065
        If Button065.ImageIndex = 1 Then
            Button065.ImageIndex = 0
            Button065.Visible = False
            AddToTileTags("065")
        End If

        'BUTTON066
        If Button066.ImageIndex = 1 Then
            Button066.ImageIndex = 0
            Button066.Visible = False
            AddToTileTags("066")
        End If


        'BUTTON100
        If Button100.ImageIndex = 1 Then
            ' From here the first digit is 1, and the second and third digits only run from 0 to
            ' 4. That is a 5 by 5 set of 25 buttons, handled with the same test, reset, hide and
            ' append sequence.
            Button100.ImageIndex = 0
            Button100.Visible = False
            AddToTileTags("100")
        End If

        'BUTTON101
        If Button101.ImageIndex = 1 Then
            Button101.ImageIndex = 0
            Button101.Visible = False
            AddToTileTags("101")
        End If

        'BUTTON102
        If Button102.ImageIndex = 1 Then
            Button102.ImageIndex = 0
            Button102.Visible = False
            AddToTileTags("102")
        End If

        'BUTTON103
        If Button103.ImageIndex = 1 Then
            Button103.ImageIndex = 0
            Button103.Visible = False
            AddToTileTags("103")
        End If

        'BUTTON104
        If Button104.ImageIndex = 1 Then
            Button104.ImageIndex = 0
            Button104.Visible = False
            AddToTileTags("104")
        End If

        'BUTTON110
        If Button110.ImageIndex = 1 Then
            Button110.ImageIndex = 0
            Button110.Visible = False
            AddToTileTags("110")
        End If

        'BUTTON111
        If Button111.ImageIndex = 1 Then
            Button111.ImageIndex = 0
            Button111.Visible = False
            AddToTileTags("111")
        End If

        'BUTTON112
        If Button112.ImageIndex = 1 Then
            Button112.ImageIndex = 0
            Button112.Visible = False
            AddToTileTags("112")
        End If

        'BUTTON113
        If Button113.ImageIndex = 1 Then
            Button113.ImageIndex = 0
            Button113.Visible = False
            AddToTileTags("113")
        End If

        'BUTTON114
        If Button114.ImageIndex = 1 Then
            Button114.ImageIndex = 0
            Button114.Visible = False
            AddToTileTags("114")
        End If

        'BUTTON120
        If Button120.ImageIndex = 1 Then
            Button120.ImageIndex = 0
            Button120.Visible = False
            AddToTileTags("120")
        End If

        'BUTTON121
        If Button121.ImageIndex = 1 Then
            Button121.ImageIndex = 0
            Button121.Visible = False
            AddToTileTags("121")
        End If

        'BUTTON122
        If Button122.ImageIndex = 1 Then
            Button122.ImageIndex = 0
            Button122.Visible = False
            AddToTileTags("122")
        End If

        'BUTTON123
        If Button123.ImageIndex = 1 Then
            ' The blank line above this block has no effect. Buttons 123 and 124 are visited in
            ' sequence like every other pair, and their codes land next to each other in TileTags
            ' when both are chosen.
            Button123.ImageIndex = 0
            Button123.Visible = False
            AddToTileTags("123")
        End If


        'BUTTON124
        If Button124.ImageIndex = 1 Then
            Button124.ImageIndex = 0
            Button124.Visible = False
            AddToTileTags("124")
        End If

        'BUTTON130
        If Button130.ImageIndex = 1 Then
            Button130.ImageIndex = 0
            Button130.Visible = False
            AddToTileTags("130")
        End If

        'BUTTON131
        If Button131.ImageIndex = 1 Then
            Button131.ImageIndex = 0
            Button131.Visible = False
            AddToTileTags("131")
        End If

        'BUTTON132
        If Button132.ImageIndex = 1 Then
            Button132.ImageIndex = 0
            Button132.Visible = False
            AddToTileTags("132")
        End If

        'BUTTON133
        If Button133.ImageIndex = 1 Then
            Button133.ImageIndex = 0
            Button133.Visible = False
            AddToTileTags("133")
        End If

        'BUTTON134
        If Button134.ImageIndex = 1 Then
            Button134.ImageIndex = 0
            Button134.Visible = False
            AddToTileTags("134")
        End If

        'BUTTON140
        If Button140.ImageIndex = 1 Then
            Button140.ImageIndex = 0
            Button140.Visible = False
            AddToTileTags("140")
        End If

        'BUTTON141
        If Button141.ImageIndex = 1 Then
            Button141.ImageIndex = 0
            Button141.Visible = False
            AddToTileTags("141")
        End If

        'BUTTON142
        If Button142.ImageIndex = 1 Then
            Button142.ImageIndex = 0
            Button142.Visible = False
            AddToTileTags("142")
        End If

        'BUTTON143
        If Button143.ImageIndex = 1 Then
            Button143.ImageIndex = 0
            Button143.Visible = False
            AddToTileTags("143")
        End If

        'BUTTON144
        If Button144.ImageIndex = 1 Then
            Button144.ImageIndex = 0
            Button144.Visible = False
            AddToTileTags("144")
        End If


        'BUTTON200
        If Button200.ImageIndex = 1 Then
            ' The first digit 2 covers a 3 by 3 set from 200 to 222, nine buttons in all.
            Button200.ImageIndex = 0
            Button200.Visible = False
            AddToTileTags("200")
        End If

        'BUTTON201
        If Button201.ImageIndex = 1 Then
            Button201.ImageIndex = 0
            Button201.Visible = False
            AddToTileTags("201")
        End If

        'BUTTON202
        If Button202.ImageIndex = 1 Then
            Button202.ImageIndex = 0
            Button202.Visible = False
            AddToTileTags("202")
        End If

        'BUTTON210
        If Button210.ImageIndex = 1 Then
            Button210.ImageIndex = 0
            Button210.Visible = False
            AddToTileTags("210")
        End If

        'BUTTON211
        If Button211.ImageIndex = 1 Then
            Button211.ImageIndex = 0
            Button211.Visible = False
            AddToTileTags("211")
        End If

        'BUTTON212
        If Button212.ImageIndex = 1 Then
            Button212.ImageIndex = 0
            Button212.Visible = False
            AddToTileTags("212")
        End If

        'BUTTON220
        If Button220.ImageIndex = 1 Then
            Button220.ImageIndex = 0
            Button220.Visible = False
            AddToTileTags("220")
        End If

        'BUTTON221
        If Button221.ImageIndex = 1 Then
            Button221.ImageIndex = 0
            Button221.Visible = False
            AddToTileTags("221")
        End If

        'BUTTON222
        If Button222.ImageIndex = 1 Then
            Button222.ImageIndex = 0
            Button222.Visible = False
            AddToTileTags("222")
        End If

        'BUTTON300
        If Button300.ImageIndex = 1 Then
            ' The first digit 3 narrows to four buttons: 300, 301, 310 and 311.
            Button300.ImageIndex = 0
            Button300.Visible = False
            AddToTileTags("300")
        End If

        'BUTTON301
        If Button301.ImageIndex = 1 Then
            Button301.ImageIndex = 0
            Button301.Visible = False
            AddToTileTags("301")
        End If

        'BUTTON310
        If Button310.ImageIndex = 1 Then
            Button310.ImageIndex = 0
            Button310.Visible = False
            AddToTileTags("310")
        End If

        'BUTTON311
        If Button311.ImageIndex = 1 Then
            Button311.ImageIndex = 0
            Button311.Visible = False
            AddToTileTags("311")
        End If


        'BUTTON400
        If Button400.ImageIndex = 1 Then
            ' Button 400 is the single button with first digit 4 and the last one visited.
            ' Whenever it is chosen, its code is the final three characters of TileTags, for
            ' example "400" alone or "066400".
            Button400.ImageIndex = 0
            Button400.Visible = False
            AddToTileTags("400")
        End If


        'CHECK IF ALL TILES ARE GONE
        '   The below checks only look whether all the tiles
        '   are not visible, they do not set them as cleared here.

        '-----------------------------------
        If Button000.Visible = True Then
            ' This check uses the same order as the removal pass and stops at the first button
            ' still visible, so on a full board only Button000 is read. Hiding already happened
            ' above, so a tile chosen in this call never causes a False here.
            Return False
        End If

        ' In Windows Forms, reading Visible gives False while the control's parent is not shown.
        ' These tests therefore reflect the board only while the form itself is displayed; with
        ' the form hidden, every button would read as not visible and the function would return
        ' True.
        If Button001.Visible = True Then
            Return False
        End If

        If Button002.Visible = True Then
            Return False
        End If

        If Button003.Visible = True Then
            Return False
        End If

        If Button004.Visible = True Then
            Return False
        End If

        If Button005.Visible = True Then
            Return False
        End If

        If Button006.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button010.Visible = True Then
            Return False
        End If

        If Button011.Visible = True Then
            Return False
        End If

        If Button012.Visible = True Then
            Return False
        End If

        If Button013.Visible = True Then
            Return False
        End If

        If Button014.Visible = True Then
            Return False
        End If

        If Button015.Visible = True Then
            Return False
        End If

        If Button016.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button020.Visible = True Then
            ' This pass lists the same 88 buttons as the removal pass. A tile button added to the
            ' form has to appear in both. A button missing from the first pass is never removed,
            ' and one missing from this pass is ignored by the empty-board test.
            Return False
        End If

        If Button021.Visible = True Then
            Return False
        End If

        If Button022.Visible = True Then
            Return False
        End If

        If Button023.Visible = True Then
            Return False
        End If

        If Button024.Visible = True Then
            Return False
        End If

        If Button025.Visible = True Then
            Return False
        End If

        If Button026.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button030.Visible = True Then
            Return False
        End If

        If Button031.Visible = True Then
            Return False
        End If

        If Button032.Visible = True Then
            Return False
        End If

        If Button033.Visible = True Then
            Return False
        End If

        If Button034.Visible = True Then
            Return False
        End If

        If Button035.Visible = True Then
            Return False
        End If

        If Button036.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button040.Visible = True Then
            Return False
        End If

        If Button041.Visible = True Then
            Return False
        End If

        If Button042.Visible = True Then
            Return False
        End If

        If Button043.Visible = True Then
            Return False
        End If

        If Button044.Visible = True Then
            Return False
        End If

        If Button045.Visible = True Then
            Return False
        End If

        If Button046.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button050.Visible = True Then
            Return False
        End If

        If Button051.Visible = True Then
            Return False
        End If

        If Button052.Visible = True Then
            Return False
        End If

        If Button053.Visible = True Then
            Return False
        End If

        If Button054.Visible = True Then
            Return False
        End If

        If Button055.Visible = True Then
            Return False
        End If

        If Button056.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button060.Visible = True Then
            Return False
        End If

        If Button061.Visible = True Then
            Return False
        End If

        If Button062.Visible = True Then
            Return False
        End If

        If Button063.Visible = True Then
            Return False
        End If

        If Button064.Visible = True Then
            Return False
        End If

        If Button065.Visible = True Then
            Return False
        End If

        If Button066.Visible = True Then
            Return False
        End If

        '-----------------------------------

        If Button100.Visible = True Then
            ' The group with first digit 1 is only reached once all 49 first-digit-0 buttons read
            ' as hidden. A board whose remaining tiles all have higher first digits gets this far.
            Return False
        End If

        If Button101.Visible = True Then
            Return False
        End If

        If Button102.Visible = True Then
            Return False
        End If

        If Button103.Visible = True Then
            Return False
        End If

        If Button104.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button110.Visible = True Then
            Return False
        End If

        If Button111.Visible = True Then
            Return False
        End If

        If Button112.Visible = True Then
            Return False
        End If

        If Button113.Visible = True Then
            Return False
        End If

        If Button114.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button120.Visible = True Then
            Return False
        End If

        If Button121.Visible = True Then
            Return False
        End If

        If Button122.Visible = True Then
            Return False
        End If

        If Button123.Visible = True Then
            Return False
        End If

        If Button124.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button130.Visible = True Then
            Return False
        End If

        If Button131.Visible = True Then
            Return False
        End If

        If Button132.Visible = True Then
            Return False
        End If

        If Button133.Visible = True Then
            Return False
        End If

        If Button134.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button140.Visible = True Then
            Return False
        End If

        If Button141.Visible = True Then
            Return False
        End If

        If Button142.Visible = True Then
            Return False
        End If

        If Button143.Visible = True Then
            Return False
        End If

        If Button144.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button200.Visible = True Then
            ' When only tiles from 200 upward remain, the scan has read all 74 lower buttons (49
            ' plus 25) before it finds one still visible and returns False.
            Return False
        End If

        If Button201.Visible = True Then
            Return False
        End If

        If Button202.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button210.Visible = True Then
            Return False
        End If

        If Button211.Visible = True Then
            Return False
        End If

        If Button212.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button220.Visible = True Then
            Return False
        End If

        If Button221.Visible = True Then
            Return False
        End If

        If Button222.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button300.Visible = True Then
            Return False
        End If

        ' Buttons 300 to 311 are four of the last five tested. A board that still has only one of
        ' these showing returns False here after 84 or more reads.
        If Button301.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button310.Visible = True Then
            Return False
        End If

        If Button311.Visible = True Then
            Return False
        End If
        '-----------------------------------

        If Button400.Visible = True Then
            ' A visible Button400 is the last way to return False. Because this is the final
            ' check, it uses If and Else so that both outcomes return from here.
            Return False

            '-----------------------------------
        Else
            ' This line is reached only when all 88 buttons read as not visible, such as after the
            ' call that hides the last chosen tiles. TileTags still holds those final codes for
            ' whatever code runs next.
            Return True
        End If

    End Function

    ''' <summary>
    ''' Appends one tile code to TileTags with no separator. The string can be split back into tiles
    ''' only because every code passed in is exactly three characters, so after RemoveTiles removes
    ''' four tiles, twelve characters have been added.
    ''' </summary>
    Private Sub AddToTileTags(ByVal tile As String)
        ' Plain string concatenation builds a new string on each call. With at most 88 codes, one
        ' per button, the value built during a single RemoveTiles call is at most 264 characters.
        TileTags = TileTags & tile
    End Sub

#End Region

End Class
