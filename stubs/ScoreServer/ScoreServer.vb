' Stand-in for the online score server the game talks to: http://cardgames.example/ip.php,
' http://vendor.example/ip.php and /getscores.php, http://games.vendor.example/pyramid/submitscores.php
' and /highscores.php (callers: src/frmOnlineHS.vb, src/frmStartup.vb). It listens on 127.0.0.1
' only and is reached as an HTTP proxy: run the game with http_proxy=http://127.0.0.1:PORT.
' It keeps the submitted scores in scores.txt beside this program and answers from them.
' Usage: mono ScoreServer.exe [port]   (port 8642 when none is given)
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module ScoreServer
    ' The hash string frmOnlineHS.vb (GameHash) appends to name, score and time before hashing.
    Const GameHash As String = "GAME_HASH_PLACEHOLDER"
    ReadOnly Hosts() As String = {"cardgames.example", "vendor.example", "games.vendor.example"}
    ReadOnly StoreFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "scores.txt")

    Class Entry
        Public Game, Mode, Type, Name As String
        Public Score, Time As Integer
        Public Day As String
    End Class

    Dim Scores As New List(Of Entry)

    Sub Main(args() As String)
        Dim port As Integer = 8642
        If args.Length > 0 Then port = CInt(args(0))
        If File.Exists(StoreFile) Then
            For Each line In File.ReadAllLines(StoreFile)
                Dim f = line.Split(ControlChars.Tab)
                If f.Length = 7 Then Scores.Add(New Entry With {.Game = f(0), .Mode = f(1), .Type = f(2), .Name = f(3), .Score = CInt(f(4)), .Time = CInt(f(5)), .Day = f(6)})
            Next
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Score server on 127.0.0.1:" & port & ", " & Scores.Count & " scores held")
        Do
            Using client = listener.AcceptTcpClient()
                Try
                    Answer(client)
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    ' Reads one GET as a proxy receives it (absolute URL in the request line) or as a server does
    ' (path and Host header), and writes an HTTP/1.0 reply.
    Sub Answer(client As TcpClient)
        client.ReceiveTimeout = 5000
        Dim stream = client.GetStream()
        Dim head As New StringBuilder
        Do Until head.ToString().EndsWith(vbCrLf & vbCrLf) OrElse head.Length > 16384
            Dim b = stream.ReadByte()
            If b < 0 Then Exit Do
            head.Append(ChrW(b))
        Loop
        Dim lines = head.ToString().Split({vbCrLf}, StringSplitOptions.None)
        Console.WriteLine(lines(0))
        Dim target = lines(0).Split(" "c)(1)
        Dim host = ""
        For Each l In lines
            If l.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then host = l.Substring(5).Trim()
        Next
        Dim url As New Uri(If(target.StartsWith("/"), "http://" & host & target, target))
        Dim q As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each k In {"game", "mode", "type", "name", "score", "time", "hash"}
            q(k) = ""
        Next
        For Each pair In url.Query.TrimStart("?"c).Split("&"c)
            Dim kv = pair.Split({"="c}, 2)
            If kv.Length = 2 Then q(kv(0)) = Uri.UnescapeDataString(kv(1))
        Next

        Dim status = "200 OK", type = "text/plain", body = ""
        If Not Hosts.Contains(url.Host) Then
            status = "404 Not Found"
        Else
            Select Case url.AbsolutePath.ToLowerInvariant()
                Case "/ip.php"
                    body = CType(client.Client.RemoteEndPoint, IPEndPoint).Address.ToString()
                Case "/getscores.php"
                    ' F0 "leastscore": how many scores the board holds (below 25 any score over
                    ' 100 gets on); F1 "score10th": the 10th best, to beat once it holds 25.
                    Dim board = Ranked(q("game"), q("mode"), q("type"))
                    body = board.Count & "|||" & If(board.Count >= 10, board(9).Score, 0)
                Case "/pyramid/submitscores.php"
                    body = Submit("Pyramid", q)
                Case "/pyramid/highscores.php"
                    type = "text/html"
                    body = HighScores("Pyramid")
                Case Else
                    status = "404 Not Found"
            End Select
        End If
        Dim data = Encoding.UTF8.GetBytes(body)
        Dim header = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Type: " & type & "; charset=utf-8" & vbCrLf &
                                            "Content-Length: " & data.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(header, 0, header.Length)
        stream.Write(data, 0, data.Length)
    End Sub

    ' The scores of one board (game, mode, type), best first.
    Function Ranked(game As String, mode As String, type As String) As List(Of Entry)
        Return Scores.Where(Function(e) String.Equals(e.Game, game, StringComparison.OrdinalIgnoreCase) AndAlso e.Mode = mode AndAlso e.Type = type).
            OrderByDescending(Function(e) e.Score).ToList()
    End Function

    Function Submit(game As String, q As Dictionary(Of String, String)) As String
        Dim score, time As Integer
        If Not Integer.TryParse(q("score"), score) OrElse Not Integer.TryParse(q("time"), time) Then Return "0|||Bad score or time"
        Dim sha = System.Security.Cryptography.SHA1.Create()
        Dim hash = BitConverter.ToString(sha.ComputeHash(Encoding.ASCII.GetBytes(q("name") & q("score") & q("time") & GameHash))).Replace("-", "").ToLowerInvariant()
        If hash <> q("hash") Then Return "0|||Bad hash"

        Dim e As New Entry With {.Game = game, .Mode = q("mode"), .Type = q("type"), .Name = q("name"), .Score = score, .Time = time, .Day = DateTime.Now.ToString("yyyy-MM-dd")}
        Scores.Add(e)
        File.AppendAllText(StoreFile, String.Join(vbTab, {e.Game, e.Mode, e.Type, e.Name, e.Score, e.Time, e.Day}) & vbLf)
        Dim board = Ranked(game, e.Mode, e.Type)
        Dim place = board.Where(Function(o) o.Score > score).Count() + 1
        Dim tied = If(board.Where(Function(o) o.Score = score).Count() > 1, " (tied)", "")
        ' ButtonSubmit_Click shows "You placed" & place & " of" & count, hence the leading spaces.
        Return "1||| " & board.Count & "||| " & place & tied
    End Function

    ' A plain table of every stored score of the game, board by board, best first.
    Function HighScores(game As String) As String
        Dim html As New StringBuilder("<html><head><title>" & game & " High Scores</title></head><body><table border=""1"">" &
                                      "<tr><th>Mode</th><th>Type</th><th>Place</th><th>Name</th><th>Score</th><th>Time</th><th>Date</th></tr>")
        Dim place = 0, last = ""
        For Each e In Scores.Where(Function(s) String.Equals(s.Game, game, StringComparison.OrdinalIgnoreCase)).
                OrderBy(Function(s) s.Mode).ThenBy(Function(s) s.Type).ThenByDescending(Function(s) s.Score)
            place = If(e.Mode & "|" & e.Type = last, place + 1, 1)
            last = e.Mode & "|" & e.Type
            html.Append("<tr><td>" & WebUtility.HtmlEncode(e.Mode) & "</td><td>" & WebUtility.HtmlEncode(e.Type) & "</td><td>" & place &
                        "</td><td>" & WebUtility.HtmlEncode(e.Name) & "</td><td>" & e.Score & "</td><td>" & (e.Time \ 60) & ":" & (e.Time Mod 60).ToString("00") &
                        "</td><td>" & e.Day & "</td></tr>")
        Next
        Return html.Append("</table></body></html>").ToString()
    End Function
End Module
