''' <summary>
''' Start-up window of a card game: on load it migrates settings from an earlier version when
''' flagged, fills the option controls, player names, GameOptions and the ten HI entries from saved
''' data, and builds the title-bar licence text from CheckKey and GetDaysLeft. Menu items and
''' buttons funnel into StartSolo, StartSinglePlayer, StartMultiplayer, HostGame or the join
''' handler, each of which passes licence and trial checks before anything else happens. A local
''' start copies the controls into GameOptions with LoadGameOptions, writes them to My.Settings with
''' SaveSettings, hides this form and hands GameOptions to a new FrmGame owned by this form. Network
''' starts skip GameOptions and pass the machine name and the addresses refreshed by IPSettings. The
''' HI entries are mirrored to pyramid.hs and to the numbered Hi* settings by SaveHighScore, and all
''' settings are written to disk when the form closes.
''' </summary>
Public Class frmStartup
    ''' <summary>
    ''' Filled from My.Settings in LoadSettings and from the controls in LoadGameOptions, passed to
    ''' FrmGame for local games, and read back into My.Settings by SaveSettings.
    ''' </summary>
    Public GameOptions As FrmGame.GOptions 'MAKE A NEW GAME SETTING
    ''' <summary>
    ''' MyIP, RouterIP and MyPCName are assigned only by IPSettings, which falls back to Loopback or
    ''' "NONE", so after any IPSettings call none of them is Nothing.
    ''' </summary>
    Public MyIP As Net.IPAddress
    Public RouterIP As Net.IPAddress
    Public MyPCName As String

    ''' <summary>
    ''' Persists every setting changed during the session, including values written by SaveSettings,
    ''' which does not call Save itself.
    ''' </summary>
    Private Sub frmStartup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Order matters: UpgradeSettings must run before LoadSettings so that migrated values, not
    ''' defaults, are what get loaded into the controls and GameOptions.
    ''' </summary>
    Private Sub frmStartup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = My.Resources.pyramid 'load up app icon for our window
        ' background2.jpg must sit in the application directory; Image.FromFile raises an
        ' exception when it cannot open the file.
        Me.BackgroundImage = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/background2.jpg")
        ' Needed only in the unregistered branch, where InstallDate is decoded with DecodeA32 and
        ' re-encoded with ConvertA32.
        Dim A32 As mReg.ModReg 'used to encode and decode the install date
        ' NewVersion is cleared only inside UpgradeSettings once an earlier copy of the settings
        ' is found.
        If My.Settings.NewVersion Then UpgradeSettings()
        LoadSettings() 'get our settings from previous game and run them
        'check if program is registered or not and set its name
        If CheckKey("") = True Then
            ' Major and Minor are joined by a dot but Build follows Minor directly, so version
            ' 2.1.5 produces "Title 2.15".
            Me.Text = My.Application.Info.Title & " " & CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor) & _
            CStr(My.Application.Info.Version.Build)
            'now check if it is a temporary license
            If My.Settings.RegName = "Temporary License" Or My.Settings.RegName = "TempLic" Or My.Settings.RegName = "Test" Then
                Me.Text = Me.Text + " (Temp. License - " & CStr(GetDaysLeft()) & " days remaining)"
            End If 'end temp license if
        Else
            ' Builds today's date as year-month-day with month and day padded to two digits, e.g.
            ' month 3 and day 7 give "-03-07" after the year, the same text form that DayNumber is
            ' given for the fixed cutoff below.
            Dim Today As String = "" 'convert datetime into a string to save us grief later
            Today = Date.Today.Year.ToString & "-"
            If Date.Today.Month < 10 Then
                Today = Today & "0" & CStr(Date.Today.Month) & "-"
            Else
                Today = Today & CStr(Date.Today.Month) & "-"
            End If
            If Date.Today.Day < 10 Then
                Today = Today & "0" & CStr(Date.Today.Day)
            Else
                Today = Today & CStr(Date.Today.Day)
            End If 'finish gettoday
            ' When the decoded stored install date gives a day number below that of the fixed
            ' cutoff, the install date is stamped with today, encoded by ConvertA32; a stored date
            ' on or after the cutoff is left untouched, so later starts keep the first stamp.
            If DayNumber(A32.DecodeA32(My.Settings.InstallDate)) < DayNumber("2007-01-02") Then
                My.Settings.InstallDate = A32.ConvertA32(Today) 'set install date
            End If
            Dim strSale As String = ""
            ' Any result below 1, such as 0 or a negative count, shows the expired text; otherwise
            ' the count is shown in brackets.
            If GetDaysLeft() < 1 Then
                strSale = "(Trial Period Expired)"
            Else
                strSale = "(" & CStr(GetDaysLeft()) & " days remaining)"
            End If
            ' Same version layout as the registered title, followed by " - Unregistered " and the
            ' trial text.
            Me.Text = My.Application.Info.Title & " " & CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor) & _
            CStr(My.Application.Info.Version.Build) & " - Unregistered " & strSale
            'they need to register so lets annoy them with registration benefit info
            If GetDaysLeft() < 10 Then ShowRegBenefits()
        End If 'end program is registered if statement
        ' Stop cuts off any sound already playing; Background mode returns at once, so the form
        ' finishes loading while the sound plays.
        If My.Settings.SoundOn Then
            My.Computer.Audio.Stop()
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\launch_app.wav", AudioPlayMode.Background)
        End If                                   'play startup app sounds
    End Sub 'end form load function

    ''' <summary>
    ''' Copies every named setting from the previous version's stored settings into the current
    ''' ones; when Player1 has no previous value the sub leaves before NewVersion is cleared, so
    ''' this check repeats on every start until it finds an earlier copy.
    ''' </summary>
    Private Sub UpgradeSettings()
        'this will upgrade the old settings to the new, by going through and running each individual setting
        If My.Settings.GetPreviousVersion("Player1") Is Nothing Then Exit Sub
        My.Settings.NewVersion = False 'dont do this for every startup..or crash!!!
        ' A setting absent from the earlier version comes back as Nothing, which CInt turns into 0
        ' and CBool into False, so missing numbers and flags fall to those values.
        My.Settings.AI = CInt(My.Settings.GetPreviousVersion("AI"))
        My.Settings.Challenge = CBool(My.Settings.GetPreviousVersion("Challenge"))
        My.Settings.Game = CInt(My.Settings.GetPreviousVersion("Game"))
        My.Settings.HiDate1 = CDate(My.Settings.GetPreviousVersion("HiDate1"))
        My.Settings.HiDate2 = CDate(My.Settings.GetPreviousVersion("HiDate2"))
        My.Settings.HiDate3 = CDate(My.Settings.GetPreviousVersion("HiDate3"))
        My.Settings.HiDate4 = CDate(My.Settings.GetPreviousVersion("HiDate4"))
        My.Settings.HiDate5 = CDate(My.Settings.GetPreviousVersion("HiDate5"))
        My.Settings.HiDate6 = CDate(My.Settings.GetPreviousVersion("HiDate6"))
        My.Settings.HiDate7 = CDate(My.Settings.GetPreviousVersion("HiDate7"))
        My.Settings.HiDate8 = CDate(My.Settings.GetPreviousVersion("HiDate8"))
        My.Settings.HiDate9 = CDate(My.Settings.GetPreviousVersion("HiDate9"))
        My.Settings.HiDate10 = CDate(My.Settings.GetPreviousVersion("HiDate10"))
        My.Settings.HiName1 = CStr(My.Settings.GetPreviousVersion("HiName1"))
        My.Settings.HiName2 = CStr(My.Settings.GetPreviousVersion("HiName2"))
        My.Settings.HiName3 = CStr(My.Settings.GetPreviousVersion("HiName3"))
        My.Settings.HiName4 = CStr(My.Settings.GetPreviousVersion("HiName4"))
        My.Settings.HiName5 = CStr(My.Settings.GetPreviousVersion("HiName5"))
        My.Settings.HiName6 = CStr(My.Settings.GetPreviousVersion("HiName6"))
        My.Settings.HiName7 = CStr(My.Settings.GetPreviousVersion("HiName7"))
        My.Settings.HiName8 = CStr(My.Settings.GetPreviousVersion("HiName8"))
        My.Settings.HiName9 = CStr(My.Settings.GetPreviousVersion("HiName9"))
        My.Settings.HiName10 = CStr(My.Settings.GetPreviousVersion("HiName10"))
        My.Settings.HiScore1 = CInt(My.Settings.GetPreviousVersion("HiScore1"))
        My.Settings.HiScore2 = CInt(My.Settings.GetPreviousVersion("HiScore2"))
        My.Settings.HiScore3 = CInt(My.Settings.GetPreviousVersion("HiScore3"))
        My.Settings.HiScore4 = CInt(My.Settings.GetPreviousVersion("HiScore4"))
        My.Settings.HiScore5 = CInt(My.Settings.GetPreviousVersion("HiScore5"))
        My.Settings.HiScore6 = CInt(My.Settings.GetPreviousVersion("HiScore6"))
        My.Settings.HiScore7 = CInt(My.Settings.GetPreviousVersion("HiScore7"))
        My.Settings.HiScore8 = CInt(My.Settings.GetPreviousVersion("HiScore8"))
        My.Settings.HiScore9 = CInt(My.Settings.GetPreviousVersion("HiScore9"))
        My.Settings.HiScore10 = CInt(My.Settings.GetPreviousVersion("HiScore10"))
        My.Settings.HiTime1 = CInt(My.Settings.GetPreviousVersion("HiTime1"))
        My.Settings.HiTime2 = CInt(My.Settings.GetPreviousVersion("HiTime2"))
        My.Settings.HiTime3 = CInt(My.Settings.GetPreviousVersion("HiTime3"))
        My.Settings.HiTime4 = CInt(My.Settings.GetPreviousVersion("HiTime4"))
        My.Settings.HiTime5 = CInt(My.Settings.GetPreviousVersion("HiTime5"))
        My.Settings.HiTime6 = CInt(My.Settings.GetPreviousVersion("HiTime6"))
        My.Settings.HiTime7 = CInt(My.Settings.GetPreviousVersion("HiTime7"))
        My.Settings.HiTime8 = CInt(My.Settings.GetPreviousVersion("HiTime8"))
        My.Settings.HiTime9 = CInt(My.Settings.GetPreviousVersion("HiTime9"))
        My.Settings.HiTime10 = CInt(My.Settings.GetPreviousVersion("HiTime10"))
        ' The previous value arrives as Object and is converted back to a Guid with CType.
        My.Settings.NetworkGUID = CType(My.Settings.GetPreviousVersion("NetworkGUID"), System.Guid)
        My.Settings.NetworkPlayers = CInt(My.Settings.GetPreviousVersion("NetworkPlayers"))
        My.Settings.NetworkUserName = CStr(My.Settings.GetPreviousVersion("NetworkUserName"))
        My.Settings.NumberPlayers = CInt(My.Settings.GetPreviousVersion("NumberPlayers"))
        My.Settings.NumberRounds = CInt(My.Settings.GetPreviousVersion("NumberRounds"))
        My.Settings.Player1 = CStr(My.Settings.GetPreviousVersion("Player1"))
        My.Settings.Player2 = CStr(My.Settings.GetPreviousVersion("Player2"))
        My.Settings.Player3 = CStr(My.Settings.GetPreviousVersion("Player3"))
        My.Settings.Player4 = CStr(My.Settings.GetPreviousVersion("Player4"))
        My.Settings.Player5 = CStr(My.Settings.GetPreviousVersion("Player5"))
        My.Settings.Player6 = CStr(My.Settings.GetPreviousVersion("Player6"))
        My.Settings.Player7 = CStr(My.Settings.GetPreviousVersion("Player7"))
        My.Settings.Player8 = CStr(My.Settings.GetPreviousVersion("Player8"))
        My.Settings.SessionName = CStr(My.Settings.GetPreviousVersion("SessionName"))
        My.Settings.SoundOn = CBool(My.Settings.GetPreviousVersion("SoundOn"))
        My.Settings.RegName = CStr(My.Settings.GetPreviousVersion("RegName"))
        My.Settings.RegSerial = CStr(My.Settings.GetPreviousVersion("RegSerial"))
        My.Settings.RegistrationKey = CStr(My.Settings.GetPreviousVersion("RegistrationKey"))
        ' InstallDate is copied in its encoded form, with no decoding or re-encoding.
        My.Settings.InstallDate = CStr(My.Settings.GetPreviousVersion("InstallDate"))
        ' Saving here also stores NewVersion = False, so the migration does not run again on the
        ' next start.
        My.Settings.Save() 'save new settings
    End Sub

    ''' <summary>
    ''' Pulls saved options into the controls and GameOptions, chooses pyramid.hs or the Hi*
    ''' settings as the source of the ten HI entries, rewrites both stores, then refreshes the
    ''' network data.
    ''' </summary>
    Private Sub LoadSettings()
        Dim BlankHS As Boolean = False 'used to decide if we load from file or not
        Dim Place As Integer = 0
        ''first clear and init our local high scores array
        For Place = 0 To 9
            ' Names are cleared first so that the Catch below can tell from HI(0).Name whether the
            ' file read filled any entry.
            HI(Place).Name = ""
        Next
        Place = 0
        ' Initialize runs before SetGO and SetNames so that they write into a freshly set-up
        ' GameOptions.
        GameOptions.Initialize()
        NumericUpDown1.Value = My.Settings.NumberPlayers
        ' Assigning NumericUpDown2 fires NumericUpDown2_ValueChanged, so when CheckKey("") is
        ' False a stored round count other than 1 is forced back to 1 and the registration
        ' benefits dialog appears during load.
        NumericUpDown2.Value = My.Settings.NumberRounds
        NumericUpDown3.Value = My.Settings.AI
        CheckBoxChallenge.Checked = My.Settings.Challenge
        ' SoundOn already equals this value, so SoundItem_CheckChanged sees no difference and
        ' neither changes the image nor saves; the image is set explicitly below.
        SoundItem.Checked = My.Settings.SoundOn
        If My.Settings.SoundOn Then
            ButtonSound.BackgroundImage = My.Resources.sndOn
        Else
            ButtonSound.BackgroundImage = My.Resources.sndOff
        End If
        'also make sure to put our settings into our gameoption class object as well
        GameOptions.SetGO(My.Settings.NumberPlayers, My.Settings.NumberRounds, My.Settings.Game, My.Settings.AI, My.Settings.Challenge, My.Settings.SoundOn)
        TextBox1.Text = My.Settings.Player1
        TextBox2.Text = My.Settings.Player2
        TextBox3.Text = My.Settings.Player3
        TextBox4.Text = My.Settings.Player4
        TextBox5.Text = My.Settings.Player5
        TextBox6.Text = My.Settings.Player6
        TextBox7.Text = My.Settings.Player7
        TextBox8.Text = My.Settings.Player8
        ' Names go to GameOptions as stored, before any computer names are substituted by
        ' LoadGameOptions.
        GameOptions.SetNames(My.Settings.Player1, My.Settings.Player2, My.Settings.Player3, My.Settings.Player4, My.Settings.Player5, My.Settings.Player6, My.Settings.Player7, My.Settings.Player8)
        'also make sure to put our score history into our array up top from our local pyramid.hs file in EXE dir
        If Len(My.Settings.HiName1) < 2 Then
            'we need to load high score settings from hs file and clear those out
            Try
                ' The file is read only when HiName1 is shorter than two characters; Len of
                ' Nothing is 0, so an unset name also takes this path.
                Using sr As New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\pyramid.hs")
                    Dim strA(5) As String
                    Dim NextLine As String
                    Do
                        strA(0) = ""
                        strA(1) = ""
                        strA(2) = ""
                        strA(3) = ""
                        ' With exactly ten lines the last ReadLine returns Nothing at Place 10,
                        ' which the Place < 10 test skips, and the loop ends normally.
                        NextLine = sr.ReadLine()
                        If Place < 10 Then
                            ' Each line splits on ",~ " into at most four fields, score, name,
                            ' date and time: "120,~ Ann,~ <date>,~ 95" gives Score 120, Name
                            ' "Ann", a Day parsed by CDate and Time 95.
                            strA = Split(NextLine, ",~ ", 4, CompareMethod.Text)
                            HI(Place).Score = CInt(strA(0))
                            HI(Place).Name = strA(1)
                            HI(Place).Day = CDate(strA(2))
                            HI(Place).Time = CInt(strA(3))
                        End If
                        ' Lines after the tenth are still read but not stored, since Place keeps
                        ' counting past 9.
                        Place = Place + 1
                    Loop Until NextLine Is Nothing
                    sr.Close()
                End Using
            Catch ex As Exception
                ' A missing file, a bad field or a short file (the end-of-file Nothing cannot be
                ' converted) all land here; only when no entry was read are the settings used
                ' instead, so a partial read keeps the entries it got.
                If HI(0).Name = "" Then BlankHS = True
            End Try 'error trapped if no highscore file found..use defaults then
        Else
            ' HiName1 holds at least two characters, so the settings, not the file, are the
            ' source.
            BlankHS = True
        End If 'DONE WITH HS CONVERSION
        If BlankHS Then
            ' Settings numbered 1 to 10 map to HI entries 0 to 9.
            HI(0).Name = My.Settings.HiName1
            HI(0).Score = My.Settings.HiScore1
            HI(0).Day = My.Settings.HiDate1
            HI(0).Time = My.Settings.HiTime1
            HI(1).Name = My.Settings.HiName2
            HI(1).Score = My.Settings.HiScore2
            HI(1).Day = My.Settings.HiDate2
            HI(1).Time = My.Settings.HiTime2
            HI(2).Name = My.Settings.HiName3
            HI(2).Score = My.Settings.HiScore3
            HI(2).Day = My.Settings.HiDate3
            HI(2).Time = My.Settings.HiTime3
            HI(3).Name = My.Settings.HiName4
            HI(3).Score = My.Settings.HiScore4
            HI(3).Day = My.Settings.HiDate4
            HI(3).Time = My.Settings.HiTime4
            HI(4).Name = My.Settings.HiName5
            HI(4).Score = My.Settings.HiScore5
            HI(4).Day = My.Settings.HiDate5
            HI(4).Time = My.Settings.HiTime5
            HI(5).Name = My.Settings.HiName6
            HI(5).Score = My.Settings.HiScore6
            HI(5).Day = My.Settings.HiDate6
            HI(5).Time = My.Settings.HiTime6
            HI(6).Name = My.Settings.HiName7
            HI(6).Score = My.Settings.HiScore7
            HI(6).Day = My.Settings.HiDate7
            HI(6).Time = My.Settings.HiTime7
            HI(7).Name = My.Settings.HiName8
            HI(7).Score = My.Settings.HiScore8
            HI(7).Day = My.Settings.HiDate8
            HI(7).Time = My.Settings.HiTime8
            HI(8).Name = My.Settings.HiName9
            HI(8).Score = My.Settings.HiScore9
            HI(8).Day = My.Settings.HiDate9
            HI(8).Time = My.Settings.HiTime9
            HI(9).Name = My.Settings.HiName10
            HI(9).Score = My.Settings.HiScore10
            HI(9).Day = My.Settings.HiDate10
            HI(9).Time = My.Settings.HiTime10
        End If
        ' Rewrites pyramid.hs and the Hi* settings from HI on every load, so both stores hold the
        ' same ten entries afterwards.
        SaveHighScore()
        'now get our IP addresses for network game options
        IPSettings()
    End Sub

    ''' <summary>
    ''' Writes the ten HI entries to pyramid.hs in the ",~ " layout that LoadSettings parses, then
    ''' copies them into the Hi* settings and saves.
    ''' </summary>
    Public Sub SaveHighScore()
        'save high scores to the hs file in app dir, then to settings
        Try
            Using sw As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\pyramid.hs")
                Dim Place As Integer = 0
                For Place = 0 To 9
                    ' Day is written through the default Date-to-String conversion and read back
                    ' by CDate in LoadSettings, so both sides use the current culture's date
                    ' format.
                    sw.WriteLine(HI(Place).Score & ",~ " & HI(Place).Name & ",~ " & _
                    HI(Place).Day & ",~ " & HI(Place).Time)
                Next
                ' A failure to create or write the file is swallowed, and the settings below are
                ' still updated and saved.
                sw.Close()
            End Using
        Catch ex As Exception
        End Try
        ' Entry 0 goes to the settings numbered 1, matching the mapping LoadSettings uses when
        ' reading them.
        My.Settings.HiName1 = HI(0).Name
        My.Settings.HiScore1 = HI(0).Score
        My.Settings.HiTime1 = HI(0).Time
        My.Settings.HiDate1 = HI(0).Day
        My.Settings.HiName2 = HI(1).Name
        My.Settings.HiScore2 = HI(1).Score
        My.Settings.HiTime2 = HI(1).Time
        My.Settings.HiDate2 = HI(1).Day
        My.Settings.HiName3 = HI(2).Name
        My.Settings.HiScore3 = HI(2).Score
        My.Settings.HiTime3 = HI(2).Time
        My.Settings.HiDate3 = HI(2).Day
        My.Settings.HiName4 = HI(3).Name
        My.Settings.HiScore4 = HI(3).Score
        My.Settings.HiTime4 = HI(3).Time
        My.Settings.HiDate4 = HI(3).Day
        My.Settings.HiName5 = HI(4).Name
        My.Settings.HiScore5 = HI(4).Score
        My.Settings.HiTime5 = HI(4).Time
        My.Settings.HiDate5 = HI(4).Day
        My.Settings.HiName6 = HI(5).Name
        My.Settings.HiScore6 = HI(5).Score
        My.Settings.HiTime6 = HI(5).Time
        My.Settings.HiDate6 = HI(5).Day
        My.Settings.HiName7 = HI(6).Name
        My.Settings.HiScore7 = HI(6).Score
        My.Settings.HiTime7 = HI(6).Time
        My.Settings.HiDate7 = HI(6).Day
        My.Settings.HiName8 = HI(7).Name
        My.Settings.HiScore8 = HI(7).Score
        My.Settings.HiTime8 = HI(7).Time
        My.Settings.HiDate8 = HI(7).Day
        My.Settings.HiName9 = HI(8).Name
        My.Settings.HiScore9 = HI(8).Score
        My.Settings.HiTime9 = HI(8).Time
        My.Settings.HiDate9 = HI(8).Day
        My.Settings.HiName10 = HI(9).Name
        My.Settings.HiScore10 = HI(9).Score
        My.Settings.HiTime10 = HI(9).Time
        My.Settings.HiDate10 = HI(9).Day
        My.Settings.Save()
    End Sub 'END SAVE HIGH SCORES

    ''' <summary>
    ''' Copies GameOptions into My.Settings without calling Save; the values reach disk at
    ''' FormClosing or at the next Save from SaveHighScore or SoundItem_CheckChanged. After a
    ''' single-player start, Player2 and onward hold the computer names set by LoadGameOptions.
    ''' </summary>
    Private Sub SaveSettings()
        'Save new game settings
        My.Settings.Game = GameOptions.Game
        My.Settings.AI = GameOptions.AIDiff
        My.Settings.NumberPlayers = GameOptions.Players
        My.Settings.NumberRounds = GameOptions.Rounds
        My.Settings.Challenge = GameOptions.Challenge
        My.Settings.Player1 = GameOptions.Name1
        My.Settings.Player2 = GameOptions.Name2
        My.Settings.Player3 = GameOptions.Name3
        My.Settings.Player4 = GameOptions.Name4
        My.Settings.Player5 = GameOptions.Name5
        My.Settings.Player6 = GameOptions.Name6
        My.Settings.Player7 = GameOptions.Name7
        My.Settings.Player8 = GameOptions.Name8
    End Sub 'END SAVE SETTINGS

    ''' <summary>
    ''' Fills GameOptions from the controls for the chosen game type; name slots above the player
    ''' count keep whatever GameOptions already held.
    ''' </summary>
    Private Sub LoadGameOptions(ByVal gametype As Integer)
        'first store our common game options in class
        GameOptions.Game = gametype
        GameOptions.Sound = SoundItem.Checked
        Select Case gametype
            ' Solo play always uses one player, and only Name1 is taken from the form.
            Case GameTypes.SoloRound
                GameOptions.Players = 1
                GameOptions.Rounds = CInt(NumericUpDown2.Value)
                GameOptions.AIDiff = CInt(NumericUpDown3.Value)
                GameOptions.Challenge = CheckBoxChallenge.Checked
                GameOptions.Name1 = TextBox1.Text
            ' Name2 is set unconditionally because StartSinglePlayer raises the player count to at
            ' least 2; with 4 players, Name2 to Name4 become "Computer One" to "Computer Three"
            ' and Name5 to Name8 are left as they were.
            Case GameTypes.SinglePlayer
                GameOptions.Players = CInt(NumericUpDown1.Value)
                GameOptions.Rounds = CInt(NumericUpDown2.Value)
                GameOptions.AIDiff = CInt(NumericUpDown3.Value)
                GameOptions.Challenge = CheckBoxChallenge.Checked
                GameOptions.Name1 = TextBox1.Text
                GameOptions.Name2 = "Computer One"
                If GameOptions.Players > 2 Then GameOptions.Name3 = "Computer Two"
                If GameOptions.Players > 3 Then GameOptions.Name4 = "Computer Three"
                If GameOptions.Players > 4 Then GameOptions.Name5 = "Computer Four"
                If GameOptions.Players > 5 Then GameOptions.Name6 = "Computer Five"
                If GameOptions.Players > 6 Then GameOptions.Name7 = "Computer Six"
                If GameOptions.Players > 7 Then GameOptions.Name8 = "Computer Seven"
            ' Every name comes from its text box up to the player count; StartMultiplayer has
            ' already checked with OKtoStartGame that these boxes are filled.
            Case GameTypes.MultiPlayer
                GameOptions.Players = CInt(NumericUpDown1.Value)
                GameOptions.Rounds = CInt(NumericUpDown2.Value)
                GameOptions.AIDiff = CInt(NumericUpDown3.Value)
                GameOptions.Challenge = CheckBoxChallenge.Checked
                GameOptions.Name1 = TextBox1.Text
                GameOptions.Name2 = TextBox2.Text
                If GameOptions.Players > 2 Then GameOptions.Name3 = TextBox3.Text
                If GameOptions.Players > 3 Then GameOptions.Name4 = TextBox4.Text
                If GameOptions.Players > 4 Then GameOptions.Name5 = TextBox5.Text
                If GameOptions.Players > 5 Then GameOptions.Name6 = TextBox6.Text
                If GameOptions.Players > 6 Then GameOptions.Name7 = TextBox7.Text
                If GameOptions.Players > 7 Then GameOptions.Name8 = TextBox8.Text
        End Select
    End Sub

    ''' <summary>
    ''' Requires a non-empty text box for each player up to NumericUpDown1.Value, e.g. a value of 3
    ''' checks TextBox1 to TextBox3; TextBox1 is always required.
    ''' </summary>
    Private Function OKtoStartGame() As Boolean
        If TextBox1.Text = "" Then Return False
        If NumericUpDown1.Value > 1 And TextBox2.Text = "" Then Return False
        If NumericUpDown1.Value > 2 And TextBox3.Text = "" Then Return False
        If NumericUpDown1.Value > 3 And TextBox4.Text = "" Then Return False
        If NumericUpDown1.Value > 4 And TextBox5.Text = "" Then Return False
        If NumericUpDown1.Value > 5 And TextBox6.Text = "" Then Return False
        If NumericUpDown1.Value > 6 And TextBox7.Text = "" Then Return False
        If NumericUpDown1.Value > 7 And TextBox8.Text = "" Then Return False
        Return True
    End Function

    Private Sub SoloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoloToolStripMenuItem.Click
        StartSolo()
    End Sub

    Private Sub SinglePlayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SinglePlayerToolStripMenuItem.Click
        StartSinglePlayer()
    End Sub

    Private Sub MultiplayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultiplayerToolStripMenuItem.Click
        StartMultiplayer()
    End Sub

    ''' <summary>
    ''' Network hosting needs CheckKey("") to be True; when it is True but GetDaysLeft is below 1,
    ''' the user is offered RegisterGame instead of a game. The join and high-score handlers below
    ''' use the same two-step gate.
    ''' </summary>
    Private Sub HostToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HostToolStripMenuItem.Click
        If CheckKey("") = False Then
            ShowRegBenefits()
        Else 'program is registered somehow
            If GetDaysLeft() < 1 Then
                If My.Settings.SoundOn Then
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
                End If
                If MessageBox.Show("Temporary License is expired. Would you like to enter your license information now?", "License Information:", MessageBoxButtons.YesNo) = DialogResult.Yes Then RegisterGame()
            Else 'user is good to host network games
                HostGame(False)
            End If 'is temp license expired if statment
        End If
    End Sub

    ''' <summary>
    ''' Same gate as the plain host item; only the challenge flag passed to HostGame differs.
    ''' </summary>
    Private Sub HostChallengeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HostCToolStripMenuItem.Click
        If CheckKey("") = False Then
            ShowRegBenefits()
        Else 'program is registered somehow
            If GetDaysLeft() < 1 Then
                If My.Settings.SoundOn Then
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
                End If
                If MessageBox.Show("Temporary License is expired. Would you like to enter your license information now?", "License Information:", MessageBoxButtons.YesNo) = DialogResult.Yes Then RegisterGame()
            Else 'user is good to host network games
                HostGame(True)
            End If 'is temp license expired if statment
        End If
    End Sub

    ''' <summary>
    ''' Unlike local starts, no GameOptions are built or saved; FrmGame is shown, owned by this form
    ''' and offset 5 pixels up and left, and IPSettings refreshes the machine name and both
    ''' addresses just before they are passed on.
    ''' </summary>
    Private Sub HostGame(ByVal challenge As Boolean)
        Dim FrmPyra As New FrmGame
        Me.Visible = False
        FrmPyra.Show(Me)
        FrmPyra.Location = New Point(Me.Location.X - 5, Me.Location.Y - 5)
        ' IPSettings makes a blocking web request for the public address, so the game window is
        ' already visible while it runs.
        IPSettings() 'set our ip data
        FrmPyra.HostNetworkGame(challenge, MyPCName, MyIP, RouterIP, SoundItem.Checked)
    End Sub

    Private Sub JoinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JoinToolStripMenuItem.Click
        If CheckKey("") = False Then
            ShowRegBenefits()
        Else 'program is registered somehow
            If GetDaysLeft() < 1 Then
                If My.Settings.SoundOn Then
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
                End If
                If MessageBox.Show("Temporary License is expired. Would you like to enter your license information now?", "License Information:", MessageBoxButtons.YesNo) = DialogResult.Yes Then RegisterGame()
            Else 'user is good to join network games
                ' Same set-up as HostGame, ending in JoinNetworkGame, which takes no challenge
                ' flag.
                Dim FrmPyra As New FrmGame
                Me.Visible = False
                FrmPyra.Show(Me)
                FrmPyra.Location = New Point(Me.Location.X - 5, Me.Location.Y - 5)
                IPSettings() 'set our ip data
                FrmPyra.JoinNetworkGame(MyPCName, MyIP, RouterIP, SoundItem.Checked)
            End If 'is temp license expired if statment
        End If
    End Sub

    ''' <summary>
    ''' Local high scores fall under the same licence gate as network games.
    ''' </summary>
    Private Sub HighScoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighScoresToolStripMenuItem.Click
        If CheckKey("") = False Then
            ShowRegBenefits()
        Else 'program is registered somehow
            If GetDaysLeft() < 1 Then
                If My.Settings.SoundOn Then
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
                End If
                If MessageBox.Show("Temporary License is expired. Would you like to enter your license information now?", "License Information:", MessageBoxButtons.YesNo) = DialogResult.Yes Then RegisterGame()
            Else 'user is good to view local high scores
                Dim dlgHS As New dlgHighScore
                dlgHS.ShowDialog(Me)
            End If 'is temp license expired if statment
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim AboutForm As New AboutBox1
        AboutForm.ShowDialog(Me)
    End Sub

    Private Sub QuickInstructionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickInstructionsToolStripMenuItem.Click
        Dim QuickInstr As New DlgQuickHelp
        QuickInstr.ShowDialog(Me)
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        System.Windows.Forms.Help.ShowHelp(Me, My.Application.Info.DirectoryPath & "\pyramid.chm")
    End Sub

    Private Sub IPAddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IPAddressToolStripMenuItem.Click
        ' IPSettings always assigns all three values, falling back to Loopback or "NONE", so the
        ' ToString calls have a value to format.
        IPSettings()
        MessageBox.Show("Computer Name: " & MyPCName & Environment.NewLine & "IP Address: " & MyIP.ToString & Environment.NewLine & "Public IP Address: " & RouterIP.ToString, My.Application.Info.Title, MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' Returns the host name when WantHostName is True, otherwise the first address DNS lists for that
    ''' host; any failure returns an empty string.
    ''' </summary>
    Private Function GetIPAddress(ByVal WantHostName As Boolean) As String
        Dim LocalMachineName As String = ""
        Dim TempIP As String = ""
        Try
            ' A failure here leaves the name empty, and GetHostEntry below then runs with an empty
            ' name.
            LocalMachineName = Net.Dns.GetHostName()
        Catch ex As Exception
        End Try
        Try
            ' AddressList(0) is whatever DNS lists first, so it may be an IPv6 address; an empty
            ' list raises an exception that is caught, leaving the empty string.
            TempIP = Net.Dns.GetHostEntry(LocalMachineName).AddressList(0).ToString()
        Catch ex As Exception
        End Try
        If WantHostName Then
            Return LocalMachineName
        Else
            Return TempIP
        End If
    End Function

    ''' <summary>
    ''' Returns the whole response body of the web request unchanged, or an empty string on any
    ''' failure; IPSettings then parses it, so any extra text in the body makes IPAddress.Parse fail
    ''' and the public address becomes Loopback.
    ''' </summary>
    Public Function GetPublicIPAddress() As String
        Dim ipStream As System.IO.Stream
        Dim ipClient As New Net.WebClient
        Dim html As String = ""
        Try
            ipStream = ipClient.OpenRead("http://cardgames.example/ip.php")
            Dim reader As New System.IO.StreamReader(ipStream)
            html = reader.ReadToEnd
            ' Only the reader is closed explicitly.
            reader.Close()
        Catch ex As Exception
        End Try
        Return html
    End Function

    ''' <summary>
    ''' Refreshes MyIP, MyPCName and RouterIP in that order; an empty or unparsable local address
    ''' and an empty or unparsable public response each fall back to Loopback, and an empty host
    ''' name becomes "NONE".
    ''' </summary>
    Private Sub IPSettings()
        Dim myIPAddr As String = GetIPAddress(False)
        If Not myIPAddr = "" Then
            Try
                MyIP = Net.IPAddress.Parse(myIPAddr)
            Catch ex As Exception
                MyIP = Net.IPAddress.Loopback
            End Try
        Else
            MyIP = Net.IPAddress.Loopback
        End If
        myIPAddr = GetIPAddress(True) 'also get our local machine name
        If Not myIPAddr = "" Then
            MyPCName = myIPAddr
        Else
            MyPCName = "NONE"
        End If 'end of machine name function
        myIPAddr = GetPublicIPAddress()
        If Not myIPAddr = "" Then
            Try
                RouterIP = Net.IPAddress.Parse(myIPAddr)
            Catch ex As Exception
                RouterIP = Net.IPAddress.Loopback
            End Try
        Else
            RouterIP = Net.IPAddress.Loopback
        End If
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        ' A value of 1 is always allowed; this early exit also stops the handler from running
        ' again after the reset below sets the value back to 1.
        If NumericUpDown2.Value = 1 Then Exit Sub
        ' Any round count above 1 needs CheckKey("") to be True; otherwise the control is forced
        ' back to 1 and the benefits dialog is shown.
        If CheckKey("") = False Then
            NumericUpDown2.Value = 1
            ShowRegBenefits()
        End If
    End Sub

    Private Sub RegisterPyramidToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterPyramidToolStripMenuItem.Click
        RegisterGame()
    End Sub

    ''' <summary>
    ''' Shows DlgRegister when RegTries is below 3, then rebuilds the title from the new licence
    ''' state in the same way as the form's load handler.
    ''' </summary>
    Private Sub RegisterGame()
        Dim RegisterForm As New DlgRegister
        ' ShowTest records whether the key was already valid before the dialog, so the thank-you
        ' message appears only when this dialog turns an unregistered copy into a registered one.
        Dim ShowTest As Boolean = False
        ' Used only in the unregistered branch to read and, if needed, stamp the install date.
        Dim A32 As mReg.ModReg 'used to encode and decode the install date
        If RegTries < 3 Then
            If CheckKey("") = True Then ShowTest = True
            RegisterForm.ShowDialog()
            If CheckKey("") = True Then
                Dim Results As String
                Results = "Thank you for registering " & My.Application.Info.Title & "!" & Environment.NewLine & _
                "Please visit www.cardgames.example for the latest updates, " & Environment.NewLine & "news and information, and to check out our other titles."
                If ShowTest = False Then
                    MessageBox.Show(Results, My.Application.Info.Title & " - Registration Successful", MessageBoxButtons.OK)
                End If
                ' Same title layout as at load: Build follows Minor with no separator, and a
                ' temporary licence adds its remaining days.
                Me.Text = My.Application.Info.Title & " " & CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor) & _
                    CStr(My.Application.Info.Version.Build)
                'now check if it is a temporary license
                If My.Settings.RegName = "Temporary License" Or My.Settings.RegName = "TempLic" Or My.Settings.RegName = "Test" Then
                    Me.Text = Me.Text + " (Temp. License - " & CStr(GetDaysLeft()) & " days remaining)"
                End If 'end temp license if
            Else 'program is NOT registered good
                ' Same year-month-day string with two-digit month and day that the load handler
                ' builds.
                Dim Today As String = "" 'convert datetime into a string to save us grief later
                Today = Date.Today.Year.ToString & "-"
                If Date.Today.Month < 10 Then
                    Today = Today & "0" & CStr(Date.Today.Month) & "-"
                Else
                    Today = Today & CStr(Date.Today.Month) & "-"
                End If
                If Date.Today.Day < 10 Then
                    Today = Today & "0" & CStr(Date.Today.Day)
                Else
                    Today = Today & CStr(Date.Today.Day)
                End If 'finish gettoday
                ' Same cutoff test as at load, so registering never moves an install date that is
                ' already on or after the cutoff.
                If DayNumber(A32.DecodeA32(My.Settings.InstallDate)) < DayNumber("2007-01-02") Then
                    My.Settings.InstallDate = A32.ConvertA32(Today) 'set install date
                End If
                Dim strSale As String = ""
                If GetDaysLeft() < 1 Then
                    strSale = "(Trial Period Expired)"
                Else
                    strSale = "(" & CStr(GetDaysLeft()) & " days remaining)"
                End If
                Me.Text = My.Application.Info.Title & " " & CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor) & _
                CStr(My.Application.Info.Version.Build) & " - Unregistered " & strSale
            End If 'end now if reg 
        Else 'too many tries
            ' Reached when RegTries is 3 or more; the register dialog is not shown at all.
            If My.Settings.SoundOn Then
                My.Computer.Audio.Stop()
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
            End If
            MessageBox.Show("Too many invalid attempts to register, please try again later.", "Registration error", MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' DialogResult OK from the benefits dialog leads to RegisterGame and Yes opens the web site;
    ''' any other result does nothing. RegisterGame can therefore be reached from every handler that
    ''' shows this dialog.
    ''' </summary>
    Public Sub ShowRegBenefits()
        Dim regben As New DlgRegInfo
        regben.ShowDialog()
        If regben.DialogResult = Windows.Forms.DialogResult.OK Then
            RegisterGame()
        ElseIf regben.DialogResult = Windows.Forms.DialogResult.Yes Then
            OpenURL("http://cardgames.example")
        End If
    End Sub

    Public Sub OpenURL(ByVal URL As String)
        ' On the Unix platform the URL is handed to xdg-open; elsewhere Process.Start opens it
        ' through the shell's association for web links.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", URL)
        Else
            System.Diagnostics.Process.Start(URL)
        End If
    End Sub

    Private Sub VisitDraleLixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitDraleLixToolStripMenuItem.Click
        OpenURL("http://cardgames.example")
    End Sub

    ''' <summary>
    ''' Compares before writing so that the assignment made during LoadSettings changes nothing.
    ''' ButtonSound_Click sets Checked before SoundOn, so this handler sees a difference, updates
    ''' SoundOn, swaps the image and saves; the button's later assignments repeat the same values.
    ''' </summary>
    Private Sub SoundItem_CheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoundItem.CheckedChanged
        If Not My.Settings.SoundOn = SoundItem.Checked Then
            My.Settings.SoundOn = SoundItem.Checked
            If My.Settings.SoundOn Then
                ButtonSound.BackgroundImage = My.Resources.sndOn
            Else
                ButtonSound.BackgroundImage = My.Resources.sndOff
            End If
            My.Settings.Save()
        End If
    End Sub

    Private Sub HowDoIRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HowDoIRegisterToolStripMenuItem.Click
        ' Opens pyramid.chm at the index entry for the keyword "register".
        System.Windows.Forms.Help.ShowHelp(Me, My.Application.Info.DirectoryPath & "\pyramid.chm", HelpNavigator.KeywordIndex, "register")
    End Sub

    ''' <summary>
    ''' Solo play is gated on GetDaysLeft alone, not CheckKey, so it runs during the trial; once
    ''' days run out, a valid temporary licence gets the renew prompt and anything else gets the
    ''' benefits dialog.
    ''' </summary>
    Private Sub StartSolo()
        If GetDaysLeft() < 1 Then 'we need to be sure the demo period expired not just if some idiot edits registry to new date
            'we need to inforce some registration here, and there is the case of a temporary license..
            If (My.Settings.RegName = "Temporary License" Or My.Settings.RegName = "TempLic" Or My.Settings.RegName = "Test") And CheckKey("") = True Then
                If My.Settings.SoundOn Then
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
                End If
                If MessageBox.Show("Temporary License is expired. Would you like to enter your license information now?", "License Information:", MessageBoxButtons.YesNo) = DialogResult.Yes Then RegisterGame()
            Else
                ShowRegBenefits()
            End If
        Else 'free trial days left
            Dim FrmPyra As New FrmGame
            ' Options are loaded and written to My.Settings before the game form opens, so the
            ' chosen settings are kept whatever happens in the game.
            LoadGameOptions(GameTypes.SoloRound)
            SaveSettings()
            Me.Visible = False
            FrmPyra.Show(Me)
            FrmPyra.Location = New Point(Me.Location.X - 5, Me.Location.Y - 5)
            ' FrmGame is shown first and positioned before the game starts.
            FrmPyra.SoloGame(GameOptions)
        End If
    End Sub

    Private Sub StartSinglePlayer()
        ' Same trial gate as StartSolo.
        If GetDaysLeft() < 1 Then 'we need to be sure the demo period expired not just if some idiot edits registry to new date
            'we need to inforce some registration here, and there is the case of a temporary license..
            If (My.Settings.RegName = "Temporary License" Or My.Settings.RegName = "TempLic" Or My.Settings.RegName = "Test") And CheckKey("") = True Then
                If My.Settings.SoundOn Then
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
                End If
                If MessageBox.Show("Temporary License is expired. Would you like to enter your license information now?", "License Information:", MessageBoxButtons.YesNo) = DialogResult.Yes Then RegisterGame()
            Else
                ShowRegBenefits()
            End If
        Else 'free trial days left
            ' At least two players are forced because LoadGameOptions always names slot 2 as a
            ' computer player.
            If NumericUpDown1.Value = 1 Then NumericUpDown1.Value = 2
            LoadGameOptions(GameTypes.SinglePlayer)
            SaveSettings()
            Dim FrmPyra As New FrmGame
            Me.Visible = False
            FrmPyra.Show(Me)
            FrmPyra.Location = New Point(Me.Location.X - 5, Me.Location.Y - 5)
            FrmPyra.SinglePlayerGame(GameOptions)
        End If
    End Sub

    ''' <summary>
    ''' Multiplayer needs a valid key first, then remaining days, then a name for each player; on a
    ''' name failure nothing is saved and no game form is created.
    ''' </summary>
    Private Sub StartMultiplayer()
        If CheckKey("") = False Then
            ShowRegBenefits()
        ElseIf GetDaysLeft() < 1 Then
            If My.Settings.SoundOn Then
                My.Computer.Audio.Stop()
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
            End If
            If MessageBox.Show("Temporary License is expired. Would you like to enter your license information now?", "License Information:", MessageBoxButtons.YesNo) = DialogResult.Yes Then RegisterGame()
        Else
            ' The count is raised before OKtoStartGame runs, so TextBox2 is always checked.
            If NumericUpDown1.Value = 1 Then NumericUpDown1.Value = 2
            If OKtoStartGame() Then
                LoadGameOptions(GameTypes.MultiPlayer)
                SaveSettings()
                Dim FrmPyra As New FrmGame
                Me.Visible = False
                FrmPyra.Show(Me)
                FrmPyra.Location = New Point(Me.Location.X - 5, Me.Location.Y - 5)
                FrmPyra.MultiplayerGame(GameOptions)
            Else
                If My.Settings.SoundOn Then
                    My.Computer.Audio.Stop()
                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\sound\error.wav", AudioPlayMode.Background)
                End If
                MessageBox.Show("Please enter names for all players.", "Game Message:", MessageBoxButtons.OK)
            End If
        End If
    End Sub

    Private Sub ButtonStartSolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStartSolo.Click
        StartSolo()
    End Sub

    Private Sub ButtonStartSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStartSingle.Click
        StartSinglePlayer()
    End Sub

    Private Sub ButtonStartMulti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStartMulti.Click
        StartMultiplayer()
    End Sub

    ''' <summary>
    ''' Flips the sound state from My.Settings.SoundOn; setting SoundItem.Checked fires
    ''' SoundItem_CheckChanged, which does the save.
    ''' </summary>
    Private Sub ButtonSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSound.Click
        If My.Settings.SoundOn Then
            ButtonSound.BackgroundImage = My.Resources.sndOff
            SoundItem.Checked = False
            My.Settings.SoundOn = False
        Else
            ButtonSound.BackgroundImage = My.Resources.sndOn
            SoundItem.Checked = True
            My.Settings.SoundOn = True
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' Uses the default instance of frmOnlineHS; it is shown before SetupHighScoreForm
            ' runs.
            frmOnlineHS.Show()
            frmOnlineHS.SetupHighScoreForm(False)
        Catch ex As Exception
            ' Any failure is logged through DumpErrorInfo with code 101 and the full exception
            ' text, and the user gets a short message instead of the exception.
            DumpErrorInfo(101, "Opening High Score Board: " & ex.ToString)
            MessageBox.Show("Error opening Online High Score Boards! Please try again later.", "Error", MessageBoxButtons.OK)
        End Try
    End Sub
End Class 'end program 
