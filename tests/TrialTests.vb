Imports System.Linq
Imports Pyramid

''' <summary>
''' The trial, the registration, the local high-score table and the random draws.
''' </summary>
Public Class TrialTests

    ''' <summary>
    ''' Runs job and puts back what the program changes on the way: every setting, HI, pyramid.hs
    ''' and RegTries.
    ''' </summary>
    Private Shared Sub Restoring(ByVal job As Action)
        ' A copy of the array is kept, so that a test assigning a new HI still leaves the old
        ' table to put back.
        Dim oldHI() As configme.HighScore = CType(configme.HI.Clone(), configme.HighScore())
        Dim hs As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(configme).Assembly.Location), "pyramid.hs")
        ' Nothing here means no file existed before, and in that case the Finally block deletes
        ' any file the test created.
        Dim oldFile() As Byte = If(IO.File.Exists(hs), IO.File.ReadAllBytes(hs), Nothing)
        Try
            ' KeepingSettings runs inside this Try, so settings and RegTries are restored before
            ' HI and the file.
            KeepingSettings(Sub()
                                Settings.SoundOn = False
                                job()
                            End Sub)
        Finally
            configme.HI = oldHI
            If oldFile Is Nothing Then IO.File.Delete(hs) Else IO.File.WriteAllBytes(hs, oldFile)
        End Try
    End Sub

    Private Shared Function DaysAgo(ByVal days As Integer) As String
        Dim A32 As mReg.ModReg
        ' The date that many days before today is passed through ConvertA32, the same way
        ' OnStartScreen prepares InstallDate; for example, 31 gives a trial that is already over.
        Return A32.ConvertA32(Date.Today.AddDays(-days).ToString("yyyy-MM-dd"))
    End Function

    <Fact>
    Public Sub FirstStartBeginsThirtyDayTrial()
        Restoring(Sub()
                      ' This plain date string is not passed through ConvertA32, and the test
                      ' expects a full 30 days from it.
                      Settings.InstallDate = "2007-01-01"
                      Using start As New frmStartup
                          start.Show()
                          Assert.Equal(30, mReg.GetDaysLeft())
                          Assert.EndsWith(" - Unregistered (30 days remaining)", start.Text)
                      End Using
                  End Sub)
    End Sub

    <Fact>
    Public Sub ExpiredTrialRefusesSoloGame()
        Restoring(Sub()
                      ' 31 days ago lies past the 30-day trial.
                      Settings.InstallDate = DaysAgo(31)
                      Dim benefits As Integer = 0
                      Dim closer As Timer = Watching(Sub(f)
                                                         If TypeOf f Is DlgRegInfo Then benefits += 1 : f.Close()
                                                     End Sub)
                      Dim start As New frmStartup
                      Try
                          start.Show()
                          Assert.EndsWith(" - Unregistered (Trial Period Expired)", start.Text)
                          start.ButtonStartSolo.PerformClick()
                          ' Two benefits dialogs are counted in all, across showing the screen and
                          ' pressing Start Solo.
                          Assert.Equal(2, benefits)
                          ' Once the trial is over, no board is opened.
                          Assert.Empty(Application.OpenForms.OfType(Of FrmGame)())
                      Finally
                          closer.Dispose()
                          start.Close()
                      End Try
                  End Sub)
    End Sub

    <Fact>
    Public Sub WrongKeyIsRefusedAndFourthTryIsTooMany()
        Restoring(Sub()
                      Settings.InstallDate = DaysAgo(0)
                      ' The count is cleared, so the three tries below start from zero.
                      mReg.RegTries = 0
                      Dim message As String = Nothing
                      Dim typist As Timer = Watching(Sub(f)
                                                         Dim reg As DlgRegister = TryCast(f, DlgRegister)
                                                         If reg IsNot Nothing Then
                                                             reg.TextBoxName.Text = "Ann Lee"
                                                             reg.TextBoxSerial.Text = "1234-5678"
                                                             reg.TextBoxKey.Text = "bm90IGEga2V5"
                                                             reg.OK_Button.PerformClick()
                                                         ElseIf f.Text = "Registration error" Then
                                                             message = MessageText(f)
                                                             f.Close()
                                                         End If
                                                     End Sub)
                      Dim start As New frmStartup
                      Try
                          start.Show()
                          ' Each wrong key counts one try, which gives 3 after this loop.
                          For i As Integer = 1 To 3
                              start.RegisterPyramidToolStripMenuItem.PerformClick()
                          Next
                          Assert.Equal(3, mReg.RegTries)
                          Assert.False(mReg.CheckKey(""))
                          Assert.Contains(" - Unregistered (30 days remaining)", start.Text)
                          ' No error box has appeared during the first three tries.
                          Assert.Null(message)
                          start.RegisterPyramidToolStripMenuItem.PerformClick()
                          ' The fourth try is refused with a message before any key is checked.
                          Assert.StartsWith("Too many invalid attempts", message)
                      Finally
                          typist.Dispose()
                          start.Close()
                      End Try
                  End Sub)
    End Sub

    <Fact>
    Public Sub HighScoreDialogListsTableInOrder()
        Restoring(Sub()
                      ' HighScore(9) makes ten entries, numbered 0 to 9.
                      configme.HI = New configme.HighScore(9) {}
                      configme.HI(0) = New configme.HighScore With {.Name = "Ann", .Score = 300, .Day = #6/1/2024#, .Time = 125}
                      configme.HI(1) = New configme.HighScore With {.Name = "Bob", .Score = 200, .Day = #6/2/2024#, .Time = 59}
                      Using dlg As New dlgHighScore
                          dlg.Show()
                          Dim rows As List(Of String) = dlg.ListViewScores.Items.Cast(Of ListViewItem)().Select( _
                              Function(r) String.Join("|", r.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToList()
                          ' All ten entries are listed, including the empty ones.
                          Assert.Equal(10, rows.Count)
                          ' The date is formatted the same way the dialog formats it, and 125 s
                          ' shows as 2:05 (2 × 60 + 5).
                          Assert.Equal("1|Ann|300|" & #6/1/2024#.ToShortDateString() & "|2:05", rows(0))
                          Assert.Equal("2|Bob|200|" & #6/2/2024#.ToShortDateString() & "|0:59", rows(1))
                          ' An empty entry still shows its rank, followed by four empty subitems.
                          Assert.Equal("3||||", rows(2))
                      End Using
                  End Sub)
    End Sub

    <Fact>
    Public Sub ScoreBetweenTwoEntriesShiftsLowerOnesDown()
        Restoring(Sub()
                      configme.HI = New configme.HighScore(9) {}
                      configme.HI(0) = New configme.HighScore With {.Name = "Ann", .Score = 100}
                      configme.HI(1) = New configme.HighScore With {.Name = "Bob", .Score = 90}
                      configme.HI(2) = New configme.HighScore With {.Name = "Cid", .Score = 80}
                      Using board As New FrmGame
                          board.Player(0).Name = "Dee"
                          board.Player(0).Score = 95
                          ' The game time becomes the Time of the new entry, which the test checks
                          ' below.
                          board.GameTime = 300
                          ' Reached in the program only behind a valid key, which no test can have.
                          Dim placed As Object = CallHidden(board, "CheckHighScores")
                          Assert.True(CBool(placed))
                      End Using
                      ' A score of 95 falls between 100 and 90, so it goes in at index 1 and Bob
                      ' and Cid each move down one place.
                      Assert.Equal({"Ann", "Dee", "Bob", "Cid"}, configme.HI.Take(4).Select(Function(h) h.Name))
                      Assert.Equal(300, configme.HI(1).Time)
                  End Sub)
    End Sub

    <Fact>
    Public Sub RandomNumberReachesBothEnds()
        Dim seen As New HashSet(Of Integer)
        For i As Integer = 1 To 1000
            ' Over 1000 draws, every value from 0 to 2 must turn up, which shows that both ends of
            ' the range can be drawn.
            seen.Add(configme.GetRandomNumber(0, 2, False))
        Next
        Assert.Equal({0, 1, 2}, seen.OrderBy(Function(n) n))
    End Sub
End Class
