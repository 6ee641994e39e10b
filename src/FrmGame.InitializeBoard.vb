' Resets a set of 88 buttons on the game form into a fresh, playable board of random digits.
' InitializeBoard makes three passes over the same buttons in the same order. It enables each
' button, makes each one visible, and then gives each one a random whole number from 1 to 9 as its
' text. Going by the first digit after "Button", the buttons fall into five groups of 49, 25, 9, 4
' and 1. Only the buttons' Enabled, Visible and Text properties are written, and nothing else on
' the form is read or changed.
Partial Public Class FrmGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no input and returns nothing, and its whole effect is on the 88 button fields. It must
    ''' run only after the form's controls have been created, because otherwise the first assignment
    ''' hits a field that is still Nothing and throws.
    ''' </summary>
    Private Sub InitializeBoard()
        'Initializes board with random numbers.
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
        ' Group 1 has names 100 to 144, five rows of five, where the last two digits each run from
        ' 0 to 4.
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
        ' Group 2 has names 200 to 222, three rows of three.
        Button200.Enabled = True
        Button201.Enabled = True
        Button202.Enabled = True
        Button210.Enabled = True
        Button211.Enabled = True
        Button212.Enabled = True
        Button220.Enabled = True
        Button221.Enabled = True
        Button222.Enabled = True
        ' Group 3 has names 300 to 311, two rows of two.
        Button300.Enabled = True
        Button301.Enabled = True
        Button310.Enabled = True
        Button311.Enabled = True
        ' Group 4 is the single button 400, which ends the Enabled pass after 88 assignments.
        Button400.Enabled = True
        ' The second pass sets Visible on the same 88 buttons in the same order. Enabling alone
        ' would not show a hidden button, and showing alone would leave a disabled button greyed
        ' out, so a full reset needs both passes.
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
        ' Group 1 visibility; a button left out of this pass would stay hidden even though it had
        ' been enabled above.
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
        ' Last Visible assignment; from here on all 88 buttons are enabled and shown before any of
        ' them gets a new label.
        Button400.Visible = True
        ' The third pass sets each label. Rnd returns a Single from 0 up to but not including 1,
        ' so 9 * Rnd() + 1 falls from 1 up to but not including 10. Int then floors it to a whole
        ' number from 1 to 9. For example, Rnd = 0.53 gives 4.77 + 1 = 5.77, which floors to 5,
        ' and Rnd = 0.9999 gives 9.9991, which floors to 9. CInt turns the floored Single into an
        ' Integer, so CStr produces a plain digit such as "5" with no decimal part.
        Button000.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        ' Each button gets its own Rnd draw, so neighbouring buttons are independent and may show
        ' the same digit. No draw can give 0 or 10.
        Button001.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button002.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button003.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button004.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button005.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button006.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button010.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button011.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button012.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button013.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button014.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button015.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button016.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button020.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button021.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button022.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button023.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button024.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button025.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button026.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button030.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button031.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button032.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button033.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button034.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button035.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button036.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button040.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button041.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button042.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button043.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button044.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button045.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button046.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button050.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button051.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button052.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button053.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button054.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button055.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button056.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button060.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button061.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button062.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button063.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button064.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button065.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button066.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        ' Group 1 draws follow the 49 draws for group 0 in one call's random sequence. Moving
        ' these lines changes which button receives which draw, but not the 1 to 9 range.
        Button100.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button101.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button102.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button103.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button104.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button110.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button111.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button112.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button113.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button114.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button120.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button121.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button122.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button123.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button124.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button130.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button131.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button132.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button133.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button134.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button140.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button141.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button142.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button143.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button144.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        ' Group 2 labels use the same formula, so this group gets the same range of values as the
        ' larger groups.
        Button200.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button201.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button202.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button210.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button211.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button212.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button220.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button221.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button222.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        ' Group 3 labels take four more draws from the same sequence.
        Button300.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button301.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button310.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        Button311.Text = CStr(CInt(Int(9 * Rnd() + 1)))
        ' The final of 88 draws. Once this line runs, every button shows a single digit from 1 to
        ' 9, and none is left with an empty or zero label.
        Button400.Text = CStr(CInt(Int(9 * Rnd() + 1)))
    End Sub

End Class
