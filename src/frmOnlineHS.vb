''' <summary>
''' Checks a finished game's score against thresholds fetched from a web server and, when the score
''' qualifies, lets the player send it. CheckOnlineHighScores must run before ButtonSubmit_Click. It
''' builds and stores SubmitScoreUrl through GenerateURL and GenerateHash, writes the game summary,
''' tests connectivity, judges eligibility from the server reply, and sets the submit button's text
''' and visibility. ButtonSubmit_Click branches on that exact button text: it either sends the
''' stored URL and parses the "|||"-separated reply, or opens a shop page. SetupHighScoreForm resets
''' the labels when no score is pending.
''' </summary>
Public Class frmOnlineHS

    ''' <summary>
    ''' Added to the end of the text that is hashed in GenerateURL, but never placed in the URL
    ''' itself.
    ''' </summary>
    Dim GameHash As String = "GAME_HASH_PLACEHOLDER"
    Dim GameTable As String = "Pyramid"
    Dim GameUrlBase As String = "http://games.vendor.example/pyramid/"
    ''' <summary>
    ''' Written by CheckOnlineHighScores and read by ButtonSubmit_Click, so it stays empty until a
    ''' check has run.
    ''' </summary>
    Dim SubmitScoreUrl As String = ""
    Public SoundOn As Boolean = False

#Region "Online HighScore Submission & Connectivity"

    Private Sub frmOnlineHS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = My.Resources.dralelix
        Me.ButtonGamePage.Text = "Launch " & My.Application.Info.Title & " website"

        ' Bitmap.FromFile throws if the image is not in the application folder, so a missing file
        ' makes the form's Load handler fail.
        Me.BackgroundImage = Bitmap.FromFile(My.Application.Info.DirectoryPath & "/dralelix.jpg")
    End Sub

    ''' <summary>
    ''' When OKtoSubmit is False, the final branch replaces every network result message, so no
    ''' server outcome reaches the user.
    ''' </summary>
    Public Sub CheckOnlineHighScores(ByVal Name As String, ByVal Score As Int32, ByVal GameTime As Int32, ByVal GameMode As String, ByVal GameType As String, Optional ByVal PlaySounds As Boolean = False, Optional ByVal OKtoSubmit As Boolean = False)

        Dim url As String = "http://vendor.example/getscores.php?"
        Dim scoresdata As String = ""
        Dim eligible As Boolean = False
        ' The URL is built and stored even when offline or ineligible, so the submit button always
        ' has the latest game's data.
        SubmitScoreUrl = GenerateURL(Name, Score, GameTime, GameMode, GameType)

        UpdateLastGameInfo(Name, Score, GameTime, GameMode, GameType)

        url = url & "game=" & GameTable & "&mode=" & GameMode & "&type=" & GameType

        ' Any non-empty reply counts as being online. The reply's content is not used.
        If GetPublicIPAddress() <> "" Then

            scoresdata = GetScoresData(url)

            If scoresdata <> "" Then
                Dim leastscore As Int32 = 0
                Dim score10th As Int32 = 0
                ' The reply is split into at most three parts. For example, "20|||150|||x" gives
                ' leastscore 20 and score10th 150. A non-numeric part becomes the -1 error value,
                ' and an empty part leaves 0.
                Dim scoresarray() As String = Split(scoresdata, "|||", 3, CompareMethod.Text)

                If Len(scoresarray(0)) > 0 Then
                    If IsNumeric(scoresarray(0)) Then
                        leastscore = CInt(scoresarray(0))
                    Else
                        leastscore = -1
                    End If
                End If

                ' A reply without "|||" yields one element, so this guard stops an index error and
                ' leaves score10th at 0.
                If UBound(scoresarray) > 0 AndAlso Len(scoresarray(1)) > 0 Then
                    If IsNumeric(scoresarray(1)) Then
                        score10th = CInt(scoresarray(1))
                    Else
                        score10th = -1
                    End If
                End If

                ' Below 25, a fixed bar of 100 applies: leastscore 20 with Score 150 is eligible.
                ' Otherwise Score must beat score10th: with "40|||300", 300 is too low and 301
                ' qualifies.
                If leastscore < 25 Then
                    If leastscore <> -1 Then
                        If Score > 100 Then
                            eligible = True
                        Else
                            Me.LabelOnlineScoreInfo.Text = "Too Low! Try Again!"

                        End If
                    Else
                        Me.LabelOnlineScoreInfo.Text = "Error 1 in connecting with server"
                        configme.DumpErrorInfo(1, scoresdata)
                    End If
                Else
                    ' The -1 check comes after the comparison, so with an error value any Score of
                    ' 0 or more reports Error 2.
                    If Score > score10th Then
                        If score10th <> -1 Then
                            eligible = True
                        Else
                            Me.LabelOnlineScoreInfo.Text = "Error 2 in connecting with server"
                            configme.DumpErrorInfo(2, scoresdata)
                        End If
                    Else
                        Me.LabelOnlineScoreInfo.Text = "Too Low! Try Again!"
                    End If
                End If


            Else
                Me.LabelOnlineScoreInfo.Text = "Error in contacting server - please connect to the internet"
            End If
        Else
            Me.LabelOnlineScoreInfo.Text = "Error in contacting server - please connect to the internet"

        End If

        If OKtoSubmit Then
            If eligible Then
                ' These two button texts drive the branch in ButtonSubmit_Click, so the "Submit
                ' Highscore!" string must match there exactly.
                If mReg.CheckKey("") Then
                    LabelOnlineScoreInfo.Text = "You made a high score! Please press the button >>"
                    Me.ButtonSubmit.Text = "Submit Highscore!"
                Else
                    LabelOnlineScoreInfo.Text = "You made a high score! Only Registered Users can submit scores >>"
                    Me.ButtonSubmit.Text = "Register Now!"
                End If
                Me.ButtonSubmit.Visible = True

            Else
                Me.ButtonSubmit.Visible = False
            End If
        Else
            LabelOnlineScoreInfo.Text = "You must be the winner to submit your highscore!"
            Me.ButtonSubmit.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Integer division splits the time, so GameTime 125 gives "2 min, 5 sec". Unknown codes keep
    ''' the defaults, which lack the article: "in Normal Solo game".
    ''' </summary>
    Public Sub UpdateLastGameInfo(ByVal Name As String, ByVal Score As Int32, ByVal GameTime As Int32, ByVal GameMode As String, ByVal GameType As String)
        Dim ModeText As String = "Normal"
        Dim TypeText As String = "Solo"
        Dim NewText As String = ""

        Dim minutes As Integer = 0
        Dim seconds As Integer = 0

        minutes = GameTime \ 60
        seconds = GameTime Mod 60

        Select Case GameMode
            Case "Chall"
                ModeText = "a Challenge"
            Case "Norm"
                ModeText = "a Normal"
            Case "Ultim"
                ModeText = "an Ultimate"
        End Select

        Select Case GameType
            Case "Solo"
                TypeText = "Solo"
            Case "Singl"
                TypeText = "Single Player"
            Case "Multi"
                TypeText = "Multiplayer"
        End Select

        NewText = "Using " & minutes.ToString & " min, " & seconds.ToString & " sec, "
        NewText = NewText & Name & " scored " & Score.ToString & " in " & ModeText & " " & TypeText & " game!"

        LabelGameInfo.Text = NewText
    End Sub

    ''' <summary>
    ''' Inputs are normalised before hashing, so the hash and the URL see the same values. For
    ''' example, "A B" becomes "A_B" and a score of -5 becomes 0. The hash covers name, score and
    ''' time joined with no separators, plus GameHash. Mode and type are not hashed and are added
    ''' without escaping.
    ''' </summary>
    Private Function GenerateURL(ByVal Name As String, ByVal Score As Int32, ByVal GameTime As Int32, ByVal GameMode As String, ByVal GameType As String) As String
        Dim Hash As String = ""
        Dim completestring As String = "submitscores.php?"

        If Len(Name) < 1 Then Name = "Name"
        Name = Replace(Name, " ", "_", 1, -1, CompareMethod.Text)
        If Score < 1 Then Score = 0
        If GameTime < 1 Then GameTime = 0
        If Len(GameMode) < 1 Then GameMode = "Norm"
        If Len(GameType) < 1 Then GameType = "Solo"

        Hash = GenerateHash(Name & Score.ToString & GameTime.ToString & GameHash)

        completestring = completestring & "type=" & GameType
        completestring = completestring & "&mode=" & GameMode
        completestring = completestring & "&name=" & Uri.EscapeDataString(Name)
        completestring = completestring & "&score=" & Score
        completestring = completestring & "&time=" & GameTime
        completestring = completestring & "&hash=" & Hash

        Return GameUrlBase & completestring
    End Function

    ''' <summary>
    ''' SHA-1 gives 20 bytes, written as 40 lowercase hex characters. Hex drops leading zeros, so a
    ''' byte of 10 becomes "a" and is padded to "0a". Encoding.ASCII turns non-ASCII characters into
    ''' '?', so such names are hashed with '?' in their place.
    ''' </summary>
    Private Function GenerateHash(ByVal SourceText As String) As String
        Dim Value() As Byte
        Dim Hash() As Byte
        Dim Returnvalue As String = ""
        Dim sha As New System.Security.Cryptography.SHA1Managed()

        Value = System.Text.Encoding.ASCII.GetBytes(SourceText)
        Hash = sha.ComputeHash(Value)

        For Each b As Byte In Hash
            If b < 16 Then
                Returnvalue = Returnvalue & "0"
            End If
            Returnvalue = Returnvalue & Hex(b).ToLower
        Next

        Return Returnvalue
    End Function

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click

        WebBrowser1.Refresh()
    End Sub

    Private Sub ButtonGC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGC.Click
        frmStartup.OpenURL("http://vendor.example")
    End Sub

    Private Sub ButtonGamePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGamePage.Click
        frmStartup.OpenURL("http://games.vendor.example/pyramid/")
    End Sub

    ''' <summary>
    ''' Any failure is swallowed and returns an empty string. The caller checks only for emptiness.
    ''' </summary>
    Private Function GetPublicIPAddress() As String
        Dim myStream As System.IO.Stream
        Dim myReader As System.IO.StreamReader
        Dim myWebClient As New System.Net.WebClient()
        Dim webData As String = ""

        Try
            myStream = myWebClient.OpenRead("http://vendor.example/ip.php")
            myReader = New System.IO.StreamReader(myStream)
            webData = myReader.ReadToEnd()
            myReader.Close()
        Catch ex As Exception
        End Try

        Return webData
    End Function

    ''' <summary>
    ''' On failure it logs code 15 and returns an empty string, which the caller reports as a
    ''' connection error.
    ''' </summary>
    Private Function GetScoresData(ByVal scoresurl As String) As String
        Dim myStream As System.IO.Stream
        Dim myReader As System.IO.StreamReader
        Dim myWebClient As New System.Net.WebClient()
        Dim webData As String = ""

        Try
            myStream = myWebClient.OpenRead(scoresurl)
            myReader = New System.IO.StreamReader(myStream)
            webData = myReader.ReadToEnd()
            myReader.Close()
        Catch ex As Exception
            configme.DumpErrorInfo(15, "Could not get scores from server: " & ex.ToString())
        End Try

        Return webData
    End Function

    ''' <summary>
    ''' Relies on SubmitScoreUrl from the last CheckOnlineHighScores call.
    ''' </summary>
    Private Sub ButtonSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSubmit.Click
        If Me.ButtonSubmit.Text = "Submit Highscore!" Then

            Dim myStream As System.IO.Stream
            Dim myReader As System.IO.StreamReader
            Dim myWebClient As New System.Net.WebClient()
            ' If the request throws, this default survives. Being non-numeric, it is shown as is
            ' by the last Else.
            Dim webData As String = "Error in connection"

            Try
                myStream = myWebClient.OpenRead(SubmitScoreUrl)
                myReader = New System.IO.StreamReader(myStream)
                webData = myReader.ReadToEnd()
                myReader.Close()
            Catch ex As Exception
                configme.DumpErrorInfo(15, "Submission error: " & ex.ToString())
            End Try

            ' The split is limited to three parts, so any further "|||" stays inside the third
            ' part.
            Dim Results() As String = Split(webData, "|||", 3, CompareMethod.Text)
            If IsNumeric(Results(0)) Then
                If CInt(Results(0)) = 1 Then
                    Dim size As Integer = 0
                    Try
                        size = Results.GetLength(0)
                    Catch ex As Exception
                        size = 0
                    End Try

                    ' Three parts are needed to show a placement. For example, "1||| 500||| 3"
                    ' shows "You placed 3 of 500". The parts are joined with no spaces added.
                    If size > 2 Then
                        ' "tied" lets a non-numeric rank through. Any other unexpected third part
                        ' still counts as success but is logged with code 5.
                        If IsNumeric(Results(1)) And (IsNumeric(Results(2)) Or Results(2).Contains("tied")) Then
                            Me.LabelOnlineScoreInfo.Text = "Submission Successful! You placed" & Results(2) & " of" & Results(1) & " on the All Time scoreboard!"
                        Else
                            Me.LabelOnlineScoreInfo.Text = "Submission Successful!"
                            configme.DumpErrorInfo(5, webData)
                        End If
                    Else
                        Me.LabelOnlineScoreInfo.Text = "Submission Successful!"
                        configme.DumpErrorInfo(6, webData)
                    End If

                Else
                    Me.LabelOnlineScoreInfo.Text = "Error 4 in submitting scores to server"
                    configme.DumpErrorInfo(4, webData)
                End If
            Else
                ' A non-numeric first part is shown to the user word for word.
                Me.LabelOnlineScoreInfo.Text = webData
            End If

            ' The button is hidden after any attempt, so the same URL cannot be sent again until
            ' CheckOnlineHighScores shows the button.
            Me.ButtonSubmit.Visible = False

            WebBrowser1.Refresh()

        Else
            ' Any other button text, such as "Register Now!", takes this branch and opens the shop
            ' page.
            frmStartup.OpenURL("http://shop.vendor.example/index.php?main_page=document_product_info&products_id=1")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' True only shows the two labels. The button and message texts are left for
    ''' CheckOnlineHighScores to set. False hides the button and writes the idle messages.
    ''' </summary>
    Public Sub SetupHighScoreForm(Optional ByVal HaveScoreToSubmit As Boolean = False)
        If HaveScoreToSubmit Then

            Me.Label1.Visible = True
            Me.Label3.Visible = True
        Else
            Me.Label1.Visible = False
            Me.Label3.Visible = False
            Me.ButtonSubmit.Visible = False

            Me.LabelGameInfo.Text = "Play a game and win in order to submit scores online! (Registered Edition only)"
            Me.LabelOnlineScoreInfo.Text = "Check out the website often for game updates and the latest scores!"
        End If

    End Sub

End Class
