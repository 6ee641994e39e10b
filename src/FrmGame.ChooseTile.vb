Partial Public Class FrmGame
    Inherits Form

    ''' <summary>
    ''' Toggles the tile whose Tag equals the given string and keeps AmountSelected, TilesSelected,
    ''' the total label, the action button text and the sound in step with it. Example: the total is
    ''' 12 and a tile reading "7" is unselected. One click selects it, making the total 19 and
    ''' adding one to the count. A second click returns the total to 12 and the count to where it
    ''' was.
    ''' </summary>
    Private Sub ChooseTile(ByVal tile As String)
        ' The total from before the toggle is kept because the later steps compare it with the new
        ' total to decide whether a tile was added or removed.
        Dim OldAmount As Integer = AmountSelected
        ' Select Case takes only the first matching Case. If two buttons share a Tag, only the one
        ' listed first can ever toggle. Each button's Tag.ToString is evaluated in turn until a
        ' match is found, so every button before the match needs a Tag. If nothing matches, no
        ' tile changes, but CheckforBlocked and the button text update below still run.
        Select Case tile
            ' Nothing here tests Visible, so a hidden button still toggles if its Tag is passed
            ' in. CheckforBlocked later gets the same string and acts on the button whose name
            ' ends in that string. This tile and the undo step therefore stay on the same button
            ' only when each Tag reads like its button's three-digit suffix, such as "000" here.
            ' Tags are compared as strings, so "000" and "0" are different tags.
            Case Button000.Tag.ToString
                ' ImageIndex 0 means unselected. Any other index counts as selected and is reset
                ' to 0, so the ImageList must keep the unselected image at index 0.
                If Button000.ImageIndex = 0 Then
                    ' Selecting always writes index 1, so the ImageList needs the selected image
                    ' there. The image changes before the text is parsed. If CDbl throws on a
                    ' non-numeric Text, the tile is left showing as selected while AmountSelected
                    ' keeps its old value.
                    Button000.ImageIndex = 1
                    ' The tile's number comes from its Text. CDbl parses it with the current
                    ' culture and throws if it is not numeric. CInt then rounds to the nearest
                    ' whole number, with halves going to the even side. Example: 10 + CDbl("2.5")
                    ' = 12.5, which becomes 12.
                    AmountSelected = CInt(AmountSelected + CDbl(Button000.Text))
                Else
                    ' The image is also set first on this path. A throw from CDbl would leave the
                    ' tile showing as unselected while its value still counts in the total.
                    Button000.ImageIndex = 0
                    ' Deselecting subtracts the same face value, so a select followed by a
                    ' deselect leaves the total unchanged for whole-number tiles. Example: 19 - 7
                    ' = 12.
                    AmountSelected = CInt(AmountSelected - CDbl(Button000.Text))
                End If
            ' From here each Case repeats the Button000 block with its own button. A change to how
            ' a tile toggles or how it is valued has to be copied into every block, down to
            ' Button400 at the end.
            Case Button001.Tag.ToString
                ' Each block reads and writes only its own button's ImageIndex and Text. No other
                ' tile is touched until CheckforBlocked runs after the Select Case ends.
                If Button001.ImageIndex = 0 Then
                    Button001.ImageIndex = 1
                    ' CInt throws OverflowException if the sum leaves the Integer range. In that
                    ' case the image has already switched to selected and the total stays as it
                    ' was.
                    AmountSelected = CInt(AmountSelected + CDbl(Button001.Text))
                Else
                    Button001.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button001.Text))
                End If
            ' Tags 000 to 006 have no case in CheckforBlocked, so a selection made in this group
            ' is never taken back there. Each tile adds its value and is counted once.
            Case Button002.Tag.ToString
                If Button002.ImageIndex = 0 Then
                    Button002.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button002.Text))
                Else
                    Button002.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button002.Text))
                End If
            Case Button003.Tag.ToString
                If Button003.ImageIndex = 0 Then
                    Button003.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button003.Text))
                Else
                    Button003.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button003.Text))
                End If
            Case Button004.Tag.ToString
                If Button004.ImageIndex = 0 Then
                    Button004.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button004.Text))
                Else
                    Button004.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button004.Text))
                End If
            Case Button005.Tag.ToString
                If Button005.ImageIndex = 0 Then
                    Button005.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button005.Text))
                Else
                    Button005.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button005.Text))
                End If
            ' 006 closes the first group. Like 000, neither it nor any 06x tag has a case in
            ' CheckforBlocked.
            Case Button006.Tag.ToString
                If Button006.ImageIndex = 0 Then
                    Button006.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button006.Text))
                Else
                    Button006.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button006.Text))
                End If

            ' Tags 010 to 056 are where CheckforBlocked can take a selection back. For 010 it does
            ' so when 000 and 020 are both visible. The total then rises here and falls there by
            ' the same value, so neither count branch below runs.
            Case Button010.Tag.ToString
                If Button010.ImageIndex = 0 Then
                    Button010.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button010.Text))
                Else
                    Button010.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button010.Text))
                End If
            ' Example for 011 with Text "7", a total of 12 and Button100 visible. The total goes
            ' from 12 to 19 here. CheckforBlocked resets the image to 0 and takes 7 off, back to
            ' 12. OldAmount then equals AmountSelected, so TilesSelected and the label stay put
            ' and only CheckforBlocked's blocked sound can play.
            Case Button011.Tag.ToString
                If Button011.ImageIndex = 0 Then
                    Button011.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button011.Text))
                Else
                    Button011.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button011.Text))
                End If
            ' For 012 the covering tile tested is 101. 013, 014 and 015 follow the same rule with
            ' 102, 103 and 104. The neighbour pair on its own also undoes each of them.
            Case Button012.Tag.ToString
                If Button012.ImageIndex = 0 Then
                    Button012.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button012.Text))
                Else
                    Button012.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button012.Text))
                End If
            Case Button013.Tag.ToString
                If Button013.ImageIndex = 0 Then
                    Button013.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button013.Text))
                Else
                    Button013.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button013.Text))
                End If
            Case Button014.Tag.ToString
                If Button014.ImageIndex = 0 Then
                    Button014.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button014.Text))
                Else
                    Button014.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button014.Text))
                End If
            Case Button015.Tag.ToString
                If Button015.ImageIndex = 0 Then
                    Button015.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button015.Text))
                Else
                    Button015.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button015.Text))
                End If
            ' 016 has no covering tile in CheckforBlocked. It is undone only while 006 and 026 are
            ' both visible.
            Case Button016.Tag.ToString
                If Button016.ImageIndex = 0 Then
                    Button016.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button016.Text))
                Else
                    Button016.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button016.Text))
                End If

            ' The 02x group works the same way. Its neighbours are 01x and 03x, and its covers are
            ' 110 to 114 for 021 to 025.
            Case Button020.Tag.ToString
                If Button020.ImageIndex = 0 Then
                    Button020.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button020.Text))
                Else
                    Button020.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button020.Text))
                End If
            ' 021 is undone while 011 and 031 are both visible, or while 110 is visible regardless
            ' of the neighbours.
            Case Button021.Tag.ToString
                If Button021.ImageIndex = 0 Then
                    Button021.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button021.Text))
                Else
                    Button021.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button021.Text))
                End If
            Case Button022.Tag.ToString
                If Button022.ImageIndex = 0 Then
                    Button022.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button022.Text))
                Else
                    Button022.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button022.Text))
                End If
            Case Button023.Tag.ToString
                If Button023.ImageIndex = 0 Then
                    Button023.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button023.Text))
                Else
                    Button023.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button023.Text))
                End If
            Case Button024.Tag.ToString
                If Button024.ImageIndex = 0 Then
                    Button024.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button024.Text))
                Else
                    Button024.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button024.Text))
                End If
            Case Button025.Tag.ToString
                If Button025.ImageIndex = 0 Then
                    Button025.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button025.Text))
                Else
                    Button025.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button025.Text))
                End If
            ' 026 sits in the last column, so only the pair 016 and 036 can undo it.
            Case Button026.Tag.ToString
                If Button026.ImageIndex = 0 Then
                    Button026.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button026.Text))
                Else
                    Button026.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button026.Text))
                End If

            ' In the 03x group the covers are 120 to 124 for 031 to 035, and the neighbours are
            ' the 02x and 04x tiles.
            Case Button030.Tag.ToString
                If Button030.ImageIndex = 0 Then
                    Button030.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button030.Text))
                Else
                    Button030.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button030.Text))
                End If
            ' 031 is undone while 021 and 041 are both visible or while 120 is visible.
            Case Button031.Tag.ToString
                If Button031.ImageIndex = 0 Then
                    Button031.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button031.Text))
                Else
                    Button031.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button031.Text))
                End If
            Case Button032.Tag.ToString
                If Button032.ImageIndex = 0 Then
                    Button032.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button032.Text))
                Else
                    Button032.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button032.Text))
                End If
            Case Button033.Tag.ToString
                If Button033.ImageIndex = 0 Then
                    Button033.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button033.Text))
                Else
                    Button033.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button033.Text))
                End If
            Case Button034.Tag.ToString
                If Button034.ImageIndex = 0 Then
                    Button034.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button034.Text))
                Else
                    Button034.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button034.Text))
                End If
            Case Button035.Tag.ToString
                If Button035.ImageIndex = 0 Then
                    Button035.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button035.Text))
                Else
                    Button035.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button035.Text))
                End If
            ' 036 is undone only by the pair 026 and 046.
            Case Button036.Tag.ToString
                If Button036.ImageIndex = 0 Then
                    Button036.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button036.Text))
                Else
                    Button036.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button036.Text))
                End If

            ' In the 04x group the covers are 130 to 134, and the neighbours are the 03x and 05x
            ' tiles.
            Case Button040.Tag.ToString
                If Button040.ImageIndex = 0 Then
                    Button040.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button040.Text))
                Else
                    Button040.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button040.Text))
                End If
            ' 041 is undone while 031 and 051 are both visible or while 130 is visible.
            Case Button041.Tag.ToString
                If Button041.ImageIndex = 0 Then
                    Button041.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button041.Text))
                Else
                    Button041.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button041.Text))
                End If
            Case Button042.Tag.ToString
                If Button042.ImageIndex = 0 Then
                    Button042.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button042.Text))
                Else
                    Button042.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button042.Text))
                End If
            Case Button043.Tag.ToString
                If Button043.ImageIndex = 0 Then
                    Button043.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button043.Text))
                Else
                    Button043.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button043.Text))
                End If
            Case Button044.Tag.ToString
                If Button044.ImageIndex = 0 Then
                    Button044.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button044.Text))
                Else
                    Button044.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button044.Text))
                End If
            Case Button045.Tag.ToString
                If Button045.ImageIndex = 0 Then
                    Button045.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button045.Text))
                Else
                    Button045.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button045.Text))
                End If
            Case Button046.Tag.ToString
                If Button046.ImageIndex = 0 Then
                    Button046.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button046.Text))
                Else
                    Button046.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button046.Text))
                End If
            ' The 05x group is the last one in layer 0 that CheckforBlocked tests. Its covers are
            ' 140 to 144, and its neighbours are the 04x and 06x tiles.
            Case Button050.Tag.ToString
                If Button050.ImageIndex = 0 Then
                    Button050.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button050.Text))
                Else
                    Button050.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button050.Text))
                End If
            Case Button051.Tag.ToString
                If Button051.ImageIndex = 0 Then
                    Button051.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button051.Text))
                Else
                    Button051.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button051.Text))
                End If
            Case Button052.Tag.ToString
                If Button052.ImageIndex = 0 Then
                    Button052.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button052.Text))
                Else
                    Button052.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button052.Text))
                End If
            Case Button053.Tag.ToString
                If Button053.ImageIndex = 0 Then
                    Button053.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button053.Text))
                Else
                    Button053.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button053.Text))
                End If
            Case Button054.Tag.ToString
                If Button054.ImageIndex = 0 Then
                    Button054.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button054.Text))
                Else
                    Button054.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button054.Text))
                End If
            Case Button055.Tag.ToString
                If Button055.ImageIndex = 0 Then
                    Button055.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button055.Text))
                Else
                    Button055.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button055.Text))
                End If
            ' 056 is undone only while 046 and 066 are both visible.
            Case Button056.Tag.ToString
                If Button056.ImageIndex = 0 Then
                    Button056.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button056.Text))
                Else
                    Button056.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button056.Text))
                End If

            ' Tags 060 to 066 have no case in CheckforBlocked, like 000 to 006, so selections in
            ' this group are never taken back by it.
            Case Button060.Tag.ToString
                If Button060.ImageIndex = 0 Then
                    Button060.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button060.Text))
                Else
                    Button060.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button060.Text))
                End If
            Case Button061.Tag.ToString
                If Button061.ImageIndex = 0 Then
                    Button061.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button061.Text))
                Else
                    Button061.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button061.Text))
                End If
            Case Button062.Tag.ToString
                If Button062.ImageIndex = 0 Then
                    Button062.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button062.Text))
                Else
                    Button062.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button062.Text))
                End If
            Case Button063.Tag.ToString
                If Button063.ImageIndex = 0 Then
                    Button063.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button063.Text))
                Else
                    Button063.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button063.Text))
                End If
            Case Button064.Tag.ToString
                If Button064.ImageIndex = 0 Then
                    Button064.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button064.Text))
                Else
                    Button064.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button064.Text))
                End If
            Case Button065.Tag.ToString
                If Button065.ImageIndex = 0 Then
                    Button065.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button065.Text))
                Else
                    Button065.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button065.Text))
                End If
            Case Button066.Tag.ToString
                If Button066.ImageIndex = 0 Then
                    Button066.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button066.Text))
                Else
                    Button066.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button066.Text))
                End If

            ' Layer 1 starts here with 25 tiles, 100 to 144. Its 10x and 14x tags have no case in
            ' CheckforBlocked. Only 110 to 134 can be undone, by their neighbours in the same
            ' layer or, in the inner three columns, by layer-2 tiles 200 to 222.
            Case Button100.Tag.ToString
                If Button100.ImageIndex = 0 Then
                    Button100.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button100.Text))
                Else
                    Button100.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button100.Text))
                End If
            Case Button101.Tag.ToString
                If Button101.ImageIndex = 0 Then
                    Button101.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button101.Text))
                Else
                    Button101.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button101.Text))
                End If
            Case Button102.Tag.ToString
                If Button102.ImageIndex = 0 Then
                    Button102.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button102.Text))
                Else
                    Button102.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button102.Text))
                End If
            Case Button103.Tag.ToString
                If Button103.ImageIndex = 0 Then
                    Button103.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button103.Text))
                Else
                    Button103.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button103.Text))
                End If
            Case Button104.Tag.ToString
                If Button104.ImageIndex = 0 Then
                    Button104.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button104.Text))
                Else
                    Button104.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button104.Text))
                End If

            ' 110 and 114 have no layer-2 cover. Each is undone only while both of its neighbours,
            ' 100 and 120 or 104 and 124, are visible.
            Case Button110.Tag.ToString
                If Button110.ImageIndex = 0 Then
                    Button110.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button110.Text))
                Else
                    Button110.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button110.Text))
                End If
            ' 111 is undone while 101 and 121 are both visible or while 200 is visible, because Or
            ' joins the cover to the neighbour test.
            Case Button111.Tag.ToString
                If Button111.ImageIndex = 0 Then
                    Button111.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button111.Text))
                Else
                    Button111.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button111.Text))
                End If
            Case Button112.Tag.ToString
                If Button112.ImageIndex = 0 Then
                    Button112.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button112.Text))
                Else
                    Button112.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button112.Text))
                End If
            Case Button113.Tag.ToString
                If Button113.ImageIndex = 0 Then
                    Button113.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button113.Text))
                Else
                    Button113.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button113.Text))
                End If
            Case Button114.Tag.ToString
                If Button114.ImageIndex = 0 Then
                    Button114.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button114.Text))
                Else
                    Button114.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button114.Text))
                End If

            ' 120 is undone only while 110 and 130 are both visible.
            Case Button120.Tag.ToString
                If Button120.ImageIndex = 0 Then
                    Button120.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button120.Text))
                Else
                    Button120.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button120.Text))
                End If
            ' 121 is undone while 111 and 131 are both visible or while 210 is visible.
            Case Button121.Tag.ToString
                If Button121.ImageIndex = 0 Then
                    Button121.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button121.Text))
                Else
                    Button121.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button121.Text))
                End If
            Case Button122.Tag.ToString
                If Button122.ImageIndex = 0 Then
                    Button122.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button122.Text))
                Else
                    Button122.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button122.Text))
                End If
            Case Button123.Tag.ToString
                If Button123.ImageIndex = 0 Then
                    Button123.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button123.Text))
                Else
                    Button123.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button123.Text))
                End If
            Case Button124.Tag.ToString
                If Button124.ImageIndex = 0 Then
                    Button124.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button124.Text))
                Else
                    Button124.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button124.Text))
                End If

            Case Button130.Tag.ToString
                If Button130.ImageIndex = 0 Then
                    Button130.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button130.Text))
                Else
                    Button130.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button130.Text))
                End If
            ' 131 is undone while 121 and 141 are both visible or while 220 is visible.
            Case Button131.Tag.ToString
                If Button131.ImageIndex = 0 Then
                    Button131.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button131.Text))
                Else
                    Button131.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button131.Text))
                End If
            Case Button132.Tag.ToString
                If Button132.ImageIndex = 0 Then
                    Button132.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button132.Text))
                Else
                    Button132.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button132.Text))
                End If
            Case Button133.Tag.ToString
                If Button133.ImageIndex = 0 Then
                    Button133.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button133.Text))
                Else
                    Button133.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button133.Text))
                End If
            Case Button134.Tag.ToString
                If Button134.ImageIndex = 0 Then
                    Button134.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button134.Text))
                Else
                    Button134.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button134.Text))
                End If
            ' Tags 140 to 144 have no case in CheckforBlocked, so selections here stand in the
            ' same way as 100 to 104.
            Case Button140.Tag.ToString
                If Button140.ImageIndex = 0 Then
                    Button140.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button140.Text))
                Else
                    Button140.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button140.Text))
                End If
            Case Button141.Tag.ToString
                If Button141.ImageIndex = 0 Then
                    Button141.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button141.Text))
                Else
                    Button141.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button141.Text))
                End If
            Case Button142.Tag.ToString
                If Button142.ImageIndex = 0 Then
                    Button142.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button142.Text))
                Else
                    Button142.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button142.Text))
                End If
            Case Button143.Tag.ToString
                If Button143.ImageIndex = 0 Then
                    Button143.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button143.Text))
                Else
                    Button143.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button143.Text))
                End If
            Case Button144.Tag.ToString
                If Button144.ImageIndex = 0 Then
                    Button144.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button144.Text))
                Else
                    Button144.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button144.Text))
                End If

            ' Layer 2 has 9 tiles, 200 to 222, and each has a case in CheckforBlocked. 200 has no
            ' neighbour test and is undone whenever 300 is visible.
            Case Button200.Tag.ToString
                If Button200.ImageIndex = 0 Then
                    Button200.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button200.Text))
                Else
                    Button200.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button200.Text))
                End If
            ' 201 is undone while either 300 or 301 is visible.
            Case Button201.Tag.ToString
                If Button201.ImageIndex = 0 Then
                    Button201.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button201.Text))
                Else
                    Button201.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button201.Text))
                End If
            Case Button202.Tag.ToString
                If Button202.ImageIndex = 0 Then
                    Button202.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button202.Text))
                Else
                    Button202.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button202.Text))
                End If

            ' 210 is undone while 200 and 220 are both visible, or while either 300 or 310 is
            ' visible.
            Case Button210.Tag.ToString
                If Button210.ImageIndex = 0 Then
                    Button210.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button210.Text))
                Else
                    Button210.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button210.Text))
                End If
            ' 211 touches all four layer-3 tiles. It stays selected only once 300, 301, 310 and
            ' 311 are all hidden and 201 and 221 are not both visible.
            Case Button211.Tag.ToString
                If Button211.ImageIndex = 0 Then
                    Button211.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button211.Text))
                Else
                    Button211.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button211.Text))
                End If
            ' 212 is undone while 202 and 222 are both visible, or while either 301 or 311 is
            ' visible.
            Case Button212.Tag.ToString
                If Button212.ImageIndex = 0 Then
                    Button212.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button212.Text))
                Else
                    Button212.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button212.Text))
                End If

            ' 220 to 222 follow the pattern of 200 to 202, with 310 and 311 as the only covers and
            ' no neighbour test.
            Case Button220.Tag.ToString
                If Button220.ImageIndex = 0 Then
                    Button220.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button220.Text))
                Else
                    Button220.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button220.Text))
                End If
            Case Button221.Tag.ToString
                If Button221.ImageIndex = 0 Then
                    Button221.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button221.Text))
                Else
                    Button221.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button221.Text))
                End If
            ' 222 is undone whenever 311 is visible.
            Case Button222.Tag.ToString
                If Button222.ImageIndex = 0 Then
                    Button222.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button222.Text))
                Else
                    Button222.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button222.Text))
                End If

            ' Each of the four layer-3 tiles is undone while 400 is visible, so none of them can
            ' stay selected until the top tile is gone.
            Case Button300.Tag.ToString
                If Button300.ImageIndex = 0 Then
                    Button300.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button300.Text))
                Else
                    Button300.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button300.Text))
                End If
            Case Button301.Tag.ToString
                If Button301.ImageIndex = 0 Then
                    Button301.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button301.Text))
                Else
                    Button301.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button301.Text))
                End If

            Case Button310.Tag.ToString
                If Button310.ImageIndex = 0 Then
                    Button310.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button310.Text))
                Else
                    Button310.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button310.Text))
                End If
            Case Button311.Tag.ToString
                If Button311.ImageIndex = 0 Then
                    Button311.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button311.Text))
                Else
                    Button311.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button311.Text))
                End If

            ' 400 is the last Case and has no case in CheckforBlocked, so its selection is never
            ' undone. A string that matches no Tag falls past this Case without changing any tile.
            Case Button400.Tag.ToString
                If Button400.ImageIndex = 0 Then
                    Button400.ImageIndex = 1
                    AmountSelected = CInt(AmountSelected + CDbl(Button400.Text))
                Else
                    Button400.ImageIndex = 0
                    AmountSelected = CInt(AmountSelected - CDbl(Button400.Text))
                End If

        End Select
        ' This runs after the image and the total have changed but before the count, the label and
        ' the sound are updated. It also runs when no Case matched.
        CheckforBlocked(tile)

        ' Whether a tile was added or removed is worked out from the change in total, not from
        ' ImageIndex. A tile whose value is 0 still flips its image, but neither branch runs, so
        ' TilesSelected, the label and the sound stay as they were.
        If OldAmount < AmountSelected Then
            ' TilesSelected moves only here and in the mirror branch below. That keeps it tied to
            ' the same test that updates the label.
            TilesSelected += 1
            ' The label gets the new total before TileTotalCheck runs, so the check sees the
            ' current value on screen.
            LabelTileTotal.Text = CStr(AmountSelected)
            ' The sound below is picked from the label's ForeColor, so this call has to come
            ' first. That way the sound matches the colour left by this check and not the one from
            ' the previous click.
            TileTotalCheck(False)
            ' Sound plays only when SoundOn is set. When GameType is SinglePlayer, it also plays only when
            ' Turn is 0. Every other GameType plays it on any turn.
            If SoundOn And (Turn = 0 Or GameType <> GameTypes.SinglePlayer) Then
                ' Color equality in System.Drawing compares the colour's name and known-colour
                ' state as well as its ARGB value. The label therefore has to be set with these
                ' named colours to match. A colour built from the same ARGB numbers does not match
                ' and falls through to the plain sound.
                If LabelTileTotal.ForeColor = Color.Yellow Then
                    ' Which total gives which colour is decided in TileTotalCheck. This code only
                    ' maps the colour left on the label to a file.
                    If SoundOn Then
                        ' Stop ends any cue that is still playing, so quick repeated clicks
                        ' restart the sound and do not wait for the earlier one.
                        My.Computer.Audio.Stop()
                        ' The file path is built from the application's install folder, not the
                        ' working directory. Background mode returns at once, so the click is not
                        ' held up while the sound plays. A Yellow total plays the "-green" file,
                        ' and this pairing has to be kept if the colours or file names change.
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\selected-green.wav", _
                            AudioPlayMode.Background)
                    End If
                ElseIf LabelTileTotal.ForeColor = Color.Red Then
                    ' A Red label picks the red selection cue.
                    If SoundOn Then
                        My.Computer.Audio.Stop()
                        ' Each cue file sits under the sound folder beside the executable, with
                        ' the same path pattern as the other branches.
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\selected-red.wav", _
                            AudioPlayMode.Background)
                    End If
                ElseIf LabelTileTotal.ForeColor = Color.CornflowerBlue Then
                    ' A CornflowerBlue label picks the blue selection cue.
                    If SoundOn Then
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\selected-blue.wav", _
                            AudioPlayMode.Background)
                    End If
                Else
                    ' Any colour other than Yellow, Red or CornflowerBlue plays the plain cue,
                    ' including a colour that only looks the same but is not the named one.
                    If SoundOn Then
                        ' This is the cue for any label colour that is not one of the three named
                        ' ones.
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\selected.wav", _
                            AudioPlayMode.Background)
                    End If
                End If
            End If
        ElseIf OldAmount > AmountSelected Then
            ' This mirrors the branch above for a lower total. The count drops by one, and the
            ' label and colour check are refreshed in the same order.
            TilesSelected -= 1
            ' This branch also runs when a tile with a negative value is selected, because the
            ' total falls. Example: 12 + CDbl("-3") = 9, so the count drops by one even though a
            ' tile was added.
            LabelTileTotal.Text = CStr(AmountSelected)
            ' Both count branches call TileTotalCheck with False, so selecting and deselecting
            ' refresh the colour the same way.
            TileTotalCheck(False)
            ' The same sound rules apply to deselecting as to selecting.
            If SoundOn And (Turn = 0 Or GameType <> GameTypes.SinglePlayer) Then
                ' Deselect cues use the same colour-to-file pairing as selection, with
                ' "deselected" in place of "selected".
                If LabelTileTotal.ForeColor = Color.Yellow Then
                    ' Yellow maps to deselected-green.wav, the same colour pairing the selection
                    ' cues use.
                    If SoundOn Then
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\deselected-green.wav", _
                            AudioPlayMode.Background)
                    End If
                ElseIf LabelTileTotal.ForeColor = Color.Red Then
                    ' A Red label picks the red deselection cue.
                    If SoundOn Then
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\deselected-red.wav", _
                            AudioPlayMode.Background)
                    End If
                ElseIf LabelTileTotal.ForeColor = Color.CornflowerBlue Then
                    ' A CornflowerBlue label picks the blue deselection cue.
                    If SoundOn Then
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\deselected-blue.wav", _
                            AudioPlayMode.Background)
                    End If
                Else
                    ' This is the deselection cue for any other label colour.
                    If SoundOn Then
                        My.Computer.Audio.Stop()
                        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\deselected.wav", _
                            AudioPlayMode.Background)
                    End If
                End If
            End If
        End If
        ' The button text is set on every call, even when nothing toggled. Any count of zero or
        ' less shows "Skip Turn".
        If TilesSelected > 0 Then
            ' Example: selecting one tile makes TilesSelected 1, so the button reads Capture
            ' Tiles. Deselecting it brings the count back to 0 and the text back to Skip Turn.
            Button1.Text = "Capture Tiles"
        Else
            ' A blocked selection leaves TilesSelected unchanged, so this text stays as the
            ' previous click left it.
            Button1.Text = "Skip Turn"
        End If
    End Sub ' Subroutine ChooseTile

End Class ' Class FrmGame
