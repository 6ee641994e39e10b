''' <summary>
''' Shows the ten places of configme.HI, best first: place, name, score, date and game time as
''' m:ss. Empty places show only their number.
''' </summary>
Public Class dlgHighScore

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dlgHighScore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.pyramid
    End Sub

    ''' <summary>
    ''' Refills the list every time the dialog becomes visible, so a reused default instance shows
    ''' the table as it is now.
    ''' </summary>
    Private Sub dlgHighScore_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Dim Place As Integer
        Dim Row As ListViewItem
        ListViewScores.Items.Clear()
        For Place = 0 To 9
            Row = ListViewScores.Items.Add(CStr(Place + 1))
            If configme.HI(Place).Name = "" Then
                Row.SubItems.Add("")
                Row.SubItems.Add("")
                Row.SubItems.Add("")
                Row.SubItems.Add("")
            Else
                Row.SubItems.Add(configme.HI(Place).Name)
                Row.SubItems.Add(CStr(configme.HI(Place).Score))
                Row.SubItems.Add(configme.HI(Place).Day.ToShortDateString)
                ' Game seconds as minutes and two-digit seconds: 125 shows as 2:05.
                Row.SubItems.Add(CStr(configme.HI(Place).Time \ 60) & ":" & (configme.HI(Place).Time Mod 60).ToString("00"))
            End If
        Next Place
    End Sub

End Class
