Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports Pyramid

''' <summary>
''' What the start screen does besides Start Solo: a game against the computer, the menu's dialogs,
''' sound, the rounds limit of the trial, the benefits dialog and the settings kept on exit.
''' </summary>
Public Class StartScreenTests

    ''' <summary>
    ''' Runs job on a start screen of an unregistered copy on its first trial day with sound off,
    ''' then closes every form it left open and puts back every setting and RegTries.
    ''' </summary>
    Private Shared Sub OnStartScreen(ByVal job As Action(Of frmStartup))
        ' KeepingSettings wraps the whole run, so every setting the job changes, together with
        ' RegTries, is put back and saved again even when an assertion inside fails.
        KeepingSettings(Sub()
                            Dim A32 As mReg.ModReg
                            ' Sound starts off for every job;
                            ' SoundButtonAndMenuSwitchSettingAndImage depends on this, since its
                            ' first check expects the sndOff image.
                            Settings.SoundOn = False
                            ' The install date is today's date passed through ConvertA32, which is
                            ' why AboutShowsVersionAndUnregisteredCopy can expect exactly 30 days
                            ' remaining.
                            Settings.InstallDate = A32.ConvertA32(Date.Today.ToString("yyyy-MM-dd"))
                            ' The screen is created outside the Try, so the Finally block always
                            ' has a form to close.
                            Dim start As New frmStartup
                            Try
                                start.Show()
                                job(start)
                            Finally
                                ' The open forms are copied with ToList first, because closing a
                                ' form changes Application.OpenForms while the loop is still
                                ' walking it.
                                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                    ' Each board the job left open gets CanClose set to True
                                    ' before its Close call, as the play tests also do before
                                    ' closing a board they started.
                                    If TypeOf f Is FrmGame Then CType(f, FrmGame).CanClose = True
                                    ' The start screen is skipped here and closed last, after
                                    ' every form it opened has been closed.
                                    If f IsNot start Then f.Close()
                                Next
                                start.Close()
                            End Try
                        End Sub)
    End Sub

    ''' <summary>
    ''' Compares image content rather than object identity: it returns False as soon as the sizes or
    ''' any single pixel differ, and True only when every pixel matches.
    ''' </summary>
    Private Shared Function SamePixels(ByVal a As Image, ByVal b As Image) As Boolean
        ' Both images are copied into Bitmaps so that GetPixel can be used whatever kind of Image
        ' was passed in.
        Dim x As New Bitmap(a), y As New Bitmap(b)
        ' The size check comes first, so the loops below, which run over a's size, never read
        ' outside b.
        If x.Size <> y.Size Then Return False
        For i As Integer = 0 To x.Width - 1
            For j As Integer = 0 To x.Height - 1
                If x.GetPixel(i, j) <> y.GetPixel(i, j) Then Return False
            Next
        Next
        Return True
    End Function

    ' The benefits dialog's 600 ms timer, run through to its last tick without waiting 25 s.
    Private Shared Sub TickThrough(ByVal dlg As DlgRegInfo, ByVal ticks As Integer)
        ' Each call runs one tick of the timer, at 600 ms a tick, so 41 ticks stand for 24.6 s of
        ' the dialog being open.
        For i As Integer = 1 To ticks
            ' The handler is called directly, with Timer1 as the sender, just as a real tick would
            ' call it.
            CallHidden(dlg, "Timer1_Tick", dlg.Timer1, EventArgs.Empty)
        Next
    End Sub

    <Fact>
    Public Sub SinglePlayerSeatsComputersAtChosenLevel()
        OnStartScreen(Sub(start)
                          ' The name typed here should appear as the first seat on the board.
                          start.TextBox1.Text = "Ann Lee"
                          ' Three players in all gives the board one person and two computers.
                          start.NumericUpDown1.Value = 3
                          ' Level 4 should come out as an AIDifficulty of 4 × 3000 = 12000.
                          start.NumericUpDown3.Value = 4
                          start.ButtonStartSingle.PerformClick()
                          ' Single fails the test if Start Single opened no board or opened more
                          ' than one.
                          Dim board As FrmGame = Application.OpenForms.OfType(Of FrmGame)().Single()
                          Assert.Equal(1, board.GameType)
                          Assert.Equal(3, board.NumPlayers)
                          ' Only the three seated players are compared; the computers are named in
                          ' seat order.
                          Assert.Equal({"Ann Lee", "Computer One", "Computer Two"}, board.Player.Take(3).Select(Function(p) p.Name))
                          Assert.Equal(4 * 3000, board.AIDifficulty)
                      End Sub)
    End Sub

    <Fact>
    Public Sub OnlineScoreboardsMenuOpensBoard()
        OnStartScreen(Sub(start)
                          Dim boxes As New List(Of String)
                          ' Any modal box that appears has its title recorded and is closed at
                          ' once, so an empty list means the menu showed no message first.
                          Dim closer As Timer = Watching(Sub(f)
                                                             If f.Modal Then boxes.Add(f.Text) : f.Close()
                                                         End Sub)
                          Try
                              ' This click must return, with no modal box shown, for Assert.Empty
                              ' below to pass.
                              start.ToolStripMenuItem1.PerformClick()
                          Finally
                              closer.Dispose()
                          End Try
                          ' The form is read from the program's default instances, which is the
                          ' instance the menu item showed.
                          Dim online As frmOnlineHS = Pyramid.My.MyProject.Forms.frmOnlineHS
                          Assert.Empty(boxes)
                          Assert.True(online.Visible)
                          Assert.Equal("Play a game and win in order to submit scores online! (Registered Edition only)", online.LabelGameInfo.Text)
                          ' No game has been won yet, so the submit button stays hidden.
                          Assert.False(online.ButtonSubmit.Visible)
                      End Sub)
    End Sub

    <Fact>
    Public Sub SoundButtonAndMenuSwitchSettingAndImage()
        OnStartScreen(Sub(start)
                          ' The button starts out with the sndOff image because OnStartScreen
                          ' switched sound off.
                          Assert.True(SamePixels(Pyramid.My.Resources.Resources.sndOff, start.ButtonSound.BackgroundImage))
                          ' A single button press switches the setting, checks the menu item and
                          ' changes the image.
                          start.ButtonSound.PerformClick()
                          Assert.True(Settings.SoundOn)
                          Assert.True(start.SoundItem.Checked)
                          Assert.True(SamePixels(Pyramid.My.Resources.Resources.sndOn, start.ButtonSound.BackgroundImage))
                          ' The menu item switches the same setting back, so the button and the
                          ' menu act on one shared switch.
                          start.SoundItem.PerformClick()
                          Assert.False(Settings.SoundOn)
                          Assert.True(SamePixels(Pyramid.My.Resources.Resources.sndOff, start.ButtonSound.BackgroundImage))
                      End Sub)
    End Sub

    <Fact>
    Public Sub MoreRoundsWithoutKeyFallsBackToOneAndShowsBenefits()
        OnStartScreen(Sub(start)
                          Dim benefits As Integer = 0
                          ' The watcher counts each benefits dialog and closes it, so that the
                          ' change of value below can return.
                          Dim closer As Timer = Watching(Sub(f)
                                                             If TypeOf f Is DlgRegInfo Then benefits += 1 : f.Close()
                                                         End Sub)
                          Try
                              ' Setting the value raises the control's change event straight away,
                              ' which in this unregistered copy shows the benefits dialog.
                              start.NumericUpDown2.Value = 2
                          Finally
                              closer.Dispose()
                          End Try
                          ' Value is a Decimal, so the expected 1 is written as 1D.
                          Assert.Equal(1D, start.NumericUpDown2.Value)
                          Assert.Equal(1, benefits)
                      End Sub)
    End Sub

    <Fact>
    Public Sub BenefitsBuildUpUnlockAndAnswer()
        OnStartScreen(Sub(start)
                          Using dlg As New DlgRegInfo
                              ' The dialog is shown modelessly, so the test stays in control of
                              ' the ticks.
                              dlg.Show()
                              ' The real timer is stopped, so that only the TickThrough calls move
                              ' the dialog on.
                              dlg.Timer1.Stop()
                              ' After 40 ticks the text is complete, but Yes is still disabled.
                              TickThrough(dlg, 40)
                              Assert.Contains("» This window will no longer appear.", dlg.Label1.Text)
                              Assert.EndsWith("Would you like to see purchase options for Pyramid now?", dlg.Label1.Text)
                              Assert.False(dlg.Yes_Button.Enabled)
                              ' The 41st tick enables all three buttons.
                              TickThrough(dlg, 1)
                              Assert.True(dlg.Yes_Button.Enabled AndAlso dlg.No_Button.Enabled AndAlso dlg.OK_Button.Enabled)
                              ' Each button lies inside the dialog, in front of the text, where a click reaches it.
                              For Each b As Button In {dlg.Yes_Button, dlg.No_Button, dlg.OK_Button}
                                  ' The centre of the button is mapped to screen coordinates and
                                  ' then into the dialog's client area.
                                  Dim middle As Point = dlg.PointToClient(b.PointToScreen(New Point(b.Width \ 2, b.Height \ 2)))
                                  Assert.True(dlg.ClientRectangle.Contains(middle), b.Name)
                                  ' GetChildAtPoint returns the dialog's topmost direct child at
                                  ' that point, so it must be the button panel and not the text
                                  ' label covering it.
                                  Assert.Same(dlg.TableLayoutPanel1, dlg.GetChildAtPoint(middle))
                              Next
                              dlg.Yes_Button.PerformClick()
                              Assert.Equal(DialogResult.Yes, dlg.DialogResult)
                          End Using
                          ' OK in the dialog the program opens leads on to registration.
                          mReg.RegTries = 0
                          ' This flag is set only when the registration dialog appears.
                          Dim registration As Boolean = False
                          Dim answer As Timer = Watching(Sub(f)
                                                             If TypeOf f Is DlgRegInfo Then
                                                                 ' The dialog the program opens is run through 41
                                                                 ' ticks so that OK is enabled before it is pressed.
                                                                 TickThrough(CType(f, DlgRegInfo), 41)
                                                                 CType(f, DlgRegInfo).OK_Button.PerformClick()
                                                             ElseIf TypeOf f Is DlgRegister Then
                                                                 registration = True
                                                                 ' The registration dialog is closed at once, which
                                                                 ' ends the chain of modal dialogs.
                                                                 f.Close()
                                                             End If
                                                         End Sub)
                          Try
                              ' This call blocks on its modal dialogs and returns only after the
                              ' watcher has closed them.
                              start.ShowRegBenefits()
                          Finally
                              answer.Dispose()
                          End Try
                          Assert.True(registration)
                      End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionAndUnregisteredCopy()
        OnStartScreen(Sub(start)
                          Dim version As String = Nothing, registered As String = Nothing
                          Dim reader As Timer = Watching(Sub(f)
                                                             Dim about As AboutBox1 = TryCast(f, AboutBox1)
                                                             If about IsNot Nothing Then
                                                                 ' Both labels are read inside the tick, because the
                                                                 ' About box is closed before this method returns.
                                                                 version = about.LabelVersion.Text
                                                                 registered = about.LabelRegistered.Text
                                                                 about.OK_Button.PerformClick()
                                                             End If
                                                         End Sub)
                          Try
                              start.AboutToolStripMenuItem.PerformClick()
                          Finally
                              reader.Dispose()
                          End Try
                          ' The version is read from the assembly that holds FrmGame, which is the
                          ' program itself.
                          Assert.Equal("Version " & GetType(FrmGame).Assembly.GetName().Version.ToString(), version)
                          Assert.Equal("This copy is unregistered (30 days remaining)", registered)
                      End Sub)
    End Sub

    <Fact>
    Public Sub QuickInstructionsShowHelpFile()
        OnStartScreen(Sub(start)
                          Dim shown As String = Nothing
                          Dim reader As Timer = Watching(Sub(f)
                                                             Dim help As DlgQuickHelp = TryCast(f, DlgQuickHelp)
                                                             If help IsNot Nothing Then
                                                                 ' The text is read before OK is pressed and the
                                                                 ' dialog closes.
                                                                 shown = help.TextBox1.Text
                                                                 help.ButtonOK.PerformClick()
                                                             End If
                                                         End Sub)
                          Try
                              start.QuickInstructionsToolStripMenuItem.PerformClick()
                          Finally
                              reader.Dispose()
                          End Try
                          ' help.txt is looked for next to the program's assembly.
                          Dim helpFile As String = Path.Combine(Path.GetDirectoryName(GetType(FrmGame).Assembly.Location), "help.txt")
                          ' The lines are joined with NewLine and trailing space is trimmed, so
                          ' line-ending style and a final newline make no difference.
                          Assert.Equal(String.Join(Environment.NewLine, File.ReadAllLines(helpFile)).TrimEnd(), shown.TrimEnd())
                      End Sub)
    End Sub

    <Fact>
    Public Sub VisitWebSiteHandsTheUrlToTheOpener()
        OnStartScreen(Sub(start)
                          ' A recording xdg-open first on PATH.
                          Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
                          Directory.CreateDirectory(dir)
                          Dim opener As String = Path.Combine(dir, "xdg-open"), seen As String = Path.Combine(dir, "seen")
                          ' The shell script writes its first argument into the file named seen.
                          File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & seen & """" & vbLf)
                          ' The script has to be marked executable before the shell can run it
                          ' from PATH.
                          Diagnostics.Process.Start("chmod", "+x """ & opener & """").WaitForExit()
                          Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
                          ' Putting the directory first on PATH makes this script the one found
                          ' before any system opener.
                          Environment.SetEnvironmentVariable("PATH", dir & ":" & oldPath)
                          Try
                              start.VisitDraleLixToolStripMenuItem.PerformClick()
                              ' The opener runs as a separate process, so the test waits until the
                              ' file exists and is no longer empty.
                              Assert.True(WaitFor(Function() File.Exists(seen) AndAlso File.ReadAllText(seen) <> ""))
                              ' Trim removes the newline that echo adds to the end.
                              Assert.Equal("http://cardgames.example", File.ReadAllText(seen).Trim())
                          Finally
                              ' PATH is put back and the temporary directory deleted even when an
                              ' assertion fails.
                              Environment.SetEnvironmentVariable("PATH", oldPath)
                              Directory.Delete(dir, True)
                          End Try
                      End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSavedOnExitSurviveReload()
        OnStartScreen(Sub(start)
                          ' Player1 as on a first run: nothing stored for it yet, so it stands at its default.
                          Settings.PropertyValues.Remove("Player1")
                          ' A value added without any stored data reads as the property's default,
                          ' just as on a first run.
                          Settings.PropertyValues.Add(New System.Configuration.SettingsPropertyValue(Settings.Properties("Player1")))
                          Settings.Player2 = "Bob Ray"
                          ' The test relies on Exit saving the settings.
                          start.ExitToolStripMenuItem.PerformClick()
                          ' Reload throws away the values in memory and reads back the ones that
                          ' were saved.
                          Settings.Reload()
                          Assert.Equal("Player One", Settings.Player1)
                          Assert.Equal("Bob Ray", Settings.Player2)
                      End Sub)
    End Sub
End Class
