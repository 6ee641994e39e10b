' Builds the list of tiles the player can currently pick. It walks five stacked grid layers of
' 7x7, 5x5, 3x3, 2x2 and 1x1 positions and names each position by a three-character code made of
' layer, x and y. A position is kept when probing it with CheckforBlocked leaves the shared
' AmountSelected counter unchanged and CheckforVisible accepts it. After each probe the counter is
' put back, so scanning never changes it.
Partial Public Class FrmGame
    Inherits Form
#Region "Available Tiles"
    Public Function GetAvailableTiles() As String()
        ' The five layers hold 88 positions in all (49+25+9+4+1), so the index a stays within 0 to
        ' 88. Slots 0 to 87 are preset to "" so that the unused tail reads as empty.
        Dim AvailableTiles(88) As String
        Dim a As Integer = 0
        For Y = 0 To 87
            AvailableTiles(Y) = ""
        Next
        Dim AmountBefore As Integer = 0
        For x = 0 To 6
            For y = 0 To 6
                ' CheckforBlocked's only effect that is read here is a change to AmountSelected.
                ' Taking a snapshot first lets a change be treated as "blocked".
                AmountBefore = AmountSelected
                CheckforBlocked("0" & x & y)
                If AmountBefore = AmountSelected Then
                    If CheckforVisible("0" & x & y) Then
                        ' x and y are single digits, so for example layer 0, x=3, y=5 gives the
                        ' code "035".
                        AvailableTiles(a) = "0" & x & y
                        a = a + 1
                    End If
                Else
                    ' Restores the counter so that the probe of a blocked tile leaves
                    ' AmountSelected as it was before the scan.
                    AmountSelected = AmountBefore
                End If
            Next
        Next
        For x = 0 To 4
            For y = 0 To 4
                AmountBefore = AmountSelected
                CheckforBlocked("1" & x & y)
                If AmountBefore = AmountSelected Then
                    If CheckforVisible("1" & x & y) Then
                        AvailableTiles(a) = "1" & x & y
                        a = a + 1
                    End If
                Else
                    AmountSelected = AmountBefore
                End If
            Next
        Next
        For x = 0 To 2
            For y = 0 To 2
                AmountBefore = AmountSelected
                CheckforBlocked("2" & x & y)
                If AmountBefore = AmountSelected Then
                    If CheckforVisible("2" & x & y) Then
                        AvailableTiles(a) = "2" & x & y
                        a = a + 1
                    End If
                Else
                    AmountSelected = AmountBefore
                End If
            Next
        Next
        For x = 0 To 1
            For y = 0 To 1
                AmountBefore = AmountSelected
                CheckforBlocked("3" & x & y)
                If AmountBefore = AmountSelected Then
                    If CheckforVisible("3" & x & y) Then
                        AvailableTiles(a) = "3" & x & y
                        a = a + 1
                    End If
                Else
                    AmountSelected = AmountBefore
                End If
            Next
        Next
        AmountBefore = AmountSelected
        ' The top layer has the single position x=0, y=0, so it is checked directly without loops.
        CheckforBlocked("400")
        If AmountBefore = AmountSelected Then
            If CheckforVisible("400") Then
                AvailableTiles(a) = "400"
                a = a + 1
            End If
        Else
            AmountSelected = AmountBefore
        End If
        ' Kept codes come first, in layer order 0 to 4 and then by x and y, followed by empty
        ' strings.
        Return AvailableTiles
    End Function
    Private Function RandomSort(ByVal tiles() As String) As String()
        Dim Temp(88) As String
        Dim a As Integer = 0
        Dim b As Integer = 0
        For Y = 0 To 87
            Temp(Y) = ""
        Next
        For X = 0 To 87
            ' After this loop, b holds the highest index at which tiles has an empty entry.
            If tiles(X) = "" Then
                b = X
            End If
        Next
        Return Temp
    End Function
#End Region
End Class
