Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Linq

''' <summary>
''' The online score checks against the score server stand-in (stubs/ScoreServer), started for each
''' test from a fresh folder so that it holds no scores, and reached as the start command reaches
''' it: as the program's web proxy.
''' </summary>
Public Class OnlineScoreTests
    Implements IDisposable

    Private ReadOnly Server As Process
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "scores-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly OldProxy As IWebProxy = WebRequest.DefaultWebProxy

    Public Sub New()
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Directory.CreateDirectory(Dir)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ScoreServer.exe"), Path.Combine(Dir, "ScoreServer.exe"))
        Server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Dir, "ScoreServer.exe") & """ " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Its first line says it is listening.
        Assert.True(Server.StandardOutput.ReadLineAsync().Wait(20000), "score server did not start")
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WebRequest.DefaultWebProxy = OldProxy
        Server.Kill()
        Server.WaitForExit(5000)
        Directory.Delete(Dir, True)
    End Sub

    ' As FrmGame.OnlineScores calls it at the end of a solo game won by the user.
    Private Shared Function CheckScore(ByVal score As Integer, Optional ByVal name As String = "Ann Lee") As Pyramid.frmOnlineHS
        Dim form As New Pyramid.frmOnlineHS
        form.SetupHighScoreForm(True)
        form.CheckOnlineHighScores(name, score, 300, "Norm", "Solo", False, True)
        Return form
    End Function

    ''' <summary>
    ''' Points the program's proxy, until it is stopped, at a server of this test's own that gives
    ''' this machine's address for ip.php and scores for every other page.
    ''' </summary>
    Private Shared Function Answering(ByVal scores As String) As Sockets.TcpListener
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim serve As New Threading.Thread(Sub()
                                              Try
                                                  Do
                                                      Using client As Sockets.TcpClient = listener.AcceptTcpClient(), reader As New StreamReader(client.GetStream())
                                                          Dim target As String = reader.ReadLine().Split(" "c)(1)
                                                          Do While reader.ReadLine() <> ""
                                                          Loop
                                                          Dim body As String = If(target.EndsWith("/ip.php"), "127.0.0.1", scores)
                                                          Dim reply() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & vbCrLf & body)
                                                          client.GetStream().Write(reply, 0, reply.Length)
                                                      End Using
                                                  Loop
                                              Catch ex As Sockets.SocketException
                                                  ' stopped
                                              End Try
                                          End Sub) With {.IsBackground = True}
        serve.Start()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
        Return listener
    End Function

    <Fact>
    Public Sub PublicAddressParsesEveryTime()
        ' Asked at start, for the IP info and at the end of each game: each answer frees its connection.
        For i As Integer = 1 To 3
            Assert.Equal(IPAddress.Loopback, IPAddress.Parse(New Pyramid.frmStartup().GetPublicIPAddress()))
        Next
    End Sub

    <Fact>
    Public Sub LowScoreIsTooLow()
        Dim form As Pyramid.frmOnlineHS = CheckScore(100)
        Assert.Equal("Too Low! Try Again!", form.LabelOnlineScoreInfo.Text)
        Assert.False(form.ButtonSubmit.Visible)
    End Sub

    <Fact>
    Public Sub EligibleScoreOfUnregisteredCopyOffersRegistration()
        Dim form As Pyramid.frmOnlineHS = CheckScore(101)
        Assert.Equal("You made a high score! Only Registered Users can submit scores >>", form.LabelOnlineScoreInfo.Text)
        Assert.Equal("Register Now!", form.ButtonSubmit.Text)
    End Sub

    <Fact>
    Public Sub ScoresReplyWithoutScoresIsShownAsAnError()
        Dim server As Sockets.TcpListener = Answering("Server busy")
        Try
            Assert.Equal("Error 1 in connecting with server", CheckScore(150).LabelOnlineScoreInfo.Text)
        Finally
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub SubmittedScoreIsPlaced()
        ' A name with signs that a web address reads as its own.
        Dim form As Pyramid.frmOnlineHS = CheckScore(150, "Ann & Lee #1+")
        ' Only a registered copy gets this button; the copy under test cannot register.
        form.ButtonSubmit.Text = "Submit Highscore!"
        CallHidden(form, "ButtonSubmit_Click", form.ButtonSubmit, EventArgs.Empty)
        Assert.Equal("Submission Successful! You placed 1 of 1 on the All Time scoreboard!", form.LabelOnlineScoreInfo.Text)
    End Sub
    <Fact>
    Public Sub SoloGamePlayedToTheEndChecksTheScoreOnline()
        Dim board As New Pyramid.FrmGame
        Dim options As Pyramid.FrmGame.GOptions
        options.Initialize()
        options.SetGO(1, 1, Pyramid.GameTypes.SoloRound, 1)
        options.SetNames("Ann Lee")
        board.Show()
        board.SoloGame(options)
        board.CanClose = True
        ' Closes the end-of-game message box while it waits.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If f.Modal Then f.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            ' The computer's own turn logic plays the user's turns until all 88 tiles are gone.
            For turn As Integer = 1 To 3000
                If board.EndOfGame Then Exit For
                board.AITiles()
            Next
            Assert.True(board.EndOfGame)
            Dim online As Pyramid.frmOnlineHS = Pyramid.My.MyProject.Forms.frmOnlineHS
            If board.Player(0).Score > 100 Then
                Assert.Equal("You made a high score! Only Registered Users can submit scores >>", online.LabelOnlineScoreInfo.Text)
            Else
                Assert.Equal("Too Low! Try Again!", online.LabelOnlineScoreInfo.Text)
            End If
            online.Close()
        Finally
            closer.Dispose()
            board.Close()
        End Try
    End Sub
End Class
