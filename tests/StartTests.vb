Imports System.Linq

''' <summary>
''' Start: the start screen loads with the trial title and starts a solo game on the board.
''' </summary>
Public Class StartTests

    Private Shared Function TileButtons(ByVal board As Pyramid.FrmGame) As List(Of Button)
        Dim tiles As New List(Of Button)
        For Each c As Control In board.Controls
            ' Like "Button###" matches Button followed by exactly three digits, and only the
            ' board's top-level controls are searched.
            If TypeOf c Is Button AndAlso c.Name Like "Button###" Then tiles.Add(CType(c, Button))
        Next
        Return tiles
    End Function

    <Fact>
    Public Sub StartScreenShowsDaysLeftAndStartsSoloBoard()
        Dim start As New Pyramid.frmStartup
        start.Show()
        ' DoEvents lets the work done on load finish before the title is read.
        Application.DoEvents()
        Assert.Matches("^Pyramid 1\.00 - Unregistered \(\d+ days remaining\)$", start.Text)

        start.ButtonStartSolo.PerformClick()
        Application.DoEvents()
        Dim board As Pyramid.FrmGame = Application.OpenForms.OfType(Of Pyramid.FrmGame)().Single()
        Try
            Dim tiles As List(Of Button) = TileButtons(board)
            ' The solo board is expected to hold 88 tile buttons, each one visible and showing a
            ' number.
            Assert.Equal(88, tiles.Count)
            Assert.All(tiles, Sub(t) Assert.True(t.Visible AndAlso IsNumeric(t.Text), t.Name))
            Assert.False(start.Visible)
        Finally
            board.Close()
            start.Close()
        End Try
    End Sub
End Class
