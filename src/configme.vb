''' <summary>
''' Shared game data and helpers: the local high-score table, the error log and random numbers.
''' </summary>
Public Module configme

    ''' <summary>
    ''' One place in the high-score table. Time is the game time in seconds.
    ''' </summary>
    Public Structure HighScore
        Public Name As String
        Public Score As Integer
        Public Day As Date
        Public Time As Integer
    End Structure

    ''' <summary>
    ''' The ten-place high-score table, best first. An empty place has an empty name.
    ''' </summary>
    Public HI(9) As HighScore

    ''' <summary>
    ''' Appends one line (time, code, text) to pyramid.log beside pyramid.hs. Never throws and
    ''' shows nothing; if the log cannot be written the entry is lost.
    ''' </summary>
    Public Sub DumpErrorInfo(ByVal ErrorCode As Integer, ByVal ErrorText As String)
        Try
            Using sw As New IO.StreamWriter(My.Application.Info.DirectoryPath & "\pyramid.log", True)
                sw.WriteLine(Now.ToString("yyyy-MM-dd HH:mm:ss") & " - " & CStr(ErrorCode) & " - " & ErrorText)
                sw.Close()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns a whole number from Low to High, both included, so (0, 0) gives 0. Draws come from
    ''' the shared Rnd sequence that FrmGame_Load seeds with Randomize, so calls in a row differ.
    ''' Reseed True seeds that sequence from the timer first; every caller passes False.
    ''' </summary>
    Public Function GetRandomNumber(ByVal Low As Integer, ByVal High As Integer, ByVal Reseed As Boolean) As Integer
        If Reseed Then Randomize()
        Return CInt(Int((High - Low + 1) * Rnd() + Low))
    End Function

End Module
